#Region " Imports "
'#######******* Importing Basic system classes ******#######
Imports System.Data.OleDb
Imports System.Threading
Imports System.Globalization.CultureInfo
Imports System.IO

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
'#######******* Importing Infragistics Interface *******#######
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid

#End Region
Partial Public Class frmMain
  Inherits System.Windows.Forms.Form

#Region " Members "
#End Region

#Region " Properties "

#End Region

#Region " Methods "
#Region " Versioning Methods "
  ''' <summary>
  ''' Picks which data-version module runs the upgrade to the version number passed in. The caller
  ''' supplies the target number, for example 5 when the database currently reports version 4. Any
  ''' exception raised by either module is shown in a message box and not rethrown, so the caller
  ''' always gets control back and carries on with its next step.
  ''' </summary>
  Private Sub wp_StartMigration(ByVal Dataversion As Integer)
    Try
      '*****************************************************************************
      'As per license Version check is performed
      '*****************************************************************************
      If lg_LicenseType = 3 Or lg_Edition = 5 Then
        ' The SQL module is used when lg_LicenseType is 3 or lg_Edition is 5. Either test on its
        ' own is enough: licence type 1 with edition 5 still comes here. VB's Or evaluates both
        ' sides, so both globals are always read.
        modSQLDataVersion.wf_DataVersion(Dataversion)
      Else
        ' Every other licence type and edition combination, for example type 1 with edition 2, is
        ' upgraded by modDataVersion.
        modDataVersion.wf_DataVersion(Dataversion)
      End If
    Catch ex As Exception
      ' Every handler in this partial class reports failures the same way: the exception text goes
      ' into a critical message box and the exception stops there.
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub
#End Region

#Region " Organization Menu "
  ''' <summary>
  ''' Keeps at most one organisation enquiry window open. The ObjectForm slot stays Nothing until
  ''' the first click. A later click reuses whatever instance the slot still holds instead of
  ''' creating a second one.
  ''' </summary>
  Private Sub tsmOrg_Enquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Try
      '***************************************************************************************
      'This function/Event is used for  selecting the Enquiry
      '***************************************************************************************
      If IsNothing(ObjectForm.ObjFrmNewEnquiry_Org) Then
        ' The new instance is stored in the shared slot before anything else. The else branch on
        ' later clicks depends on finding it there.
        ObjectForm.ObjFrmNewEnquiry_Org = New frmNewEnquiry
        ' CallingFrm is assigned before Show. The form's Load event runs during the first Show, so
        ' it already sees "Organization" at that point.
        ObjectForm.ObjFrmNewEnquiry_Org.CallingFrm = "Organization"
        ' Making this form the MDI parent keeps the child window inside the main window's client
        ' area.
        ObjectForm.ObjFrmNewEnquiry_Org.MdiParent = Me
        ObjectForm.ObjFrmNewEnquiry_Org.Show()
      Else
        ' An instance already exists, so it is maximized and focused again rather than recreated.
        ObjectForm.ObjFrmNewEnquiry_Org.WindowState = FormWindowState.Maximized
        ObjectForm.ObjFrmNewEnquiry_Org.Focus()
      End If
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub

  ''' <summary>
  ''' The follow-up screen for the organisation scope is handed to the shared wp_ShowChild helper.
  ''' The lambda sets CallingFrm to "Organization" on the form object the helper passes to it.
  ''' </summary>
  Private Sub tsmOrg_Followup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Try
      ' The slot and the setup lambda are passed together, so the scope value is applied through
      ' the lambda rather than assigned inline as in the enquiry handler.
      wp_ShowChild(ObjectForm.ObjFrmFollowUp_Org, Sub(f) f.CallingFrm = "Organization")
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub

  ''' <summary>
  ''' Same single-instance pattern as the enquiry handler, but no CallingFrm value is set for the
  ''' parameter screen.
  ''' </summary>
  Private Sub tsmOrg_Parameter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Try
      '***************************************************************************************
      'This function/Event is used for  selecting the Parameter Menu
      '***************************************************************************************
      If IsNothing(ObjectForm.ObjFrmParameter) Then
        ObjectForm.ObjFrmParameter = New frmParameter
        ObjectForm.ObjFrmParameter.MdiParent = Me
        ObjectForm.ObjFrmParameter.Show()
      Else
        ' A second click on the menu only brings the existing parameter window forward in
        ' maximized form.
        ObjectForm.ObjFrmParameter.WindowState = FormWindowState.Maximized
        ObjectForm.ObjFrmParameter.Focus()
      End If
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub

  ''' <summary>
  ''' Single-instance product screen, stored in ObjectForm.ObjFrmProduct.
  ''' </summary>
  Private Sub tsmOrg_Product_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Try
      '***************************************************************************************
      'This function/Event is used for  selecting the Product
      '***************************************************************************************
      If IsNothing(ObjectForm.ObjFrmProduct) Then
        ObjectForm.ObjFrmProduct = New frmProduct
        ObjectForm.ObjFrmProduct.MdiParent = Me
        ObjectForm.ObjFrmProduct.Show()
      Else
        ' Here the existing window is focused first and maximized second. The enquiry and
        ' parameter handlers use the reverse order.
        ObjectForm.ObjFrmProduct.Focus()
        ObjectForm.ObjFrmProduct.WindowState = FormWindowState.Maximized
      End If
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub

  ''' <summary>
  ''' Single-instance customer screen, using the same create-or-focus steps as the product handler.
  ''' </summary>
  Private Sub tsmOrg_Customer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Try
      '***************************************************************************************
      'This function/Event is used for  selecting the Customer
      '***************************************************************************************
      If IsNothing(ObjectForm.ObjFrmCustomer) Then
        ObjectForm.ObjFrmCustomer = New frmCustomer
        ObjectForm.ObjFrmCustomer.MdiParent = Me
        ObjectForm.ObjFrmCustomer.Show()
      Else
        ObjectForm.ObjFrmCustomer.Focus()
        ObjectForm.ObjFrmCustomer.WindowState = FormWindowState.Maximized
      End If
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub

  ''' <summary>
  ''' Single-instance employee screen, using the same create-or-focus steps as the product handler.
  ''' </summary>
  Private Sub tsmOrg_Employee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Try
      '***************************************************************************************
      'This function/Event is used for  selecting the Employee
      '***************************************************************************************
      If IsNothing(ObjectForm.ObjFrmEmployee) Then
        ObjectForm.ObjFrmEmployee = New frmEmployee
        ObjectForm.ObjFrmEmployee.MdiParent = Me
        ObjectForm.ObjFrmEmployee.Show()
      Else
        ObjectForm.ObjFrmEmployee.Focus()
        ObjectForm.ObjFrmEmployee.WindowState = FormWindowState.Maximized
      End If
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub

  ''' <summary>
  ''' Single-instance team screen, using the same create-or-focus steps as the product handler.
  ''' </summary>
  Private Sub tsmOrg_Team_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Try
      '***************************************************************************************
      'This function/Event is used for  selecting the Team information
      '***************************************************************************************
      If IsNothing(ObjectForm.ObjFrmTeam) Then
        ObjectForm.ObjFrmTeam = New frmTeam
        ObjectForm.ObjFrmTeam.MdiParent = Me
        ObjectForm.ObjFrmTeam.Show()
      Else
        ObjectForm.ObjFrmTeam.Focus()
        ObjectForm.ObjFrmTeam.WindowState = FormWindowState.Maximized
      End If
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub

  ''' <summary>
  ''' Single-instance screen for uploading parameters, stored in ObjectForm.ObjFrmUploadParameter.
  ''' </summary>
  Private Sub tsmOrg_Upload_Parameter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Try
      '***************************************************************************************
      'This function/Event is used for  selecting the Upload Parameter
      '***************************************************************************************
      If IsNothing(ObjectForm.ObjFrmUploadParameter) Then
        ObjectForm.ObjFrmUploadParameter = New frmUploadParameter
        ObjectForm.ObjFrmUploadParameter.MdiParent = Me
        ObjectForm.ObjFrmUploadParameter.Show()
      Else
        ObjectForm.ObjFrmUploadParameter.Focus()
        ObjectForm.ObjFrmUploadParameter.WindowState = FormWindowState.Maximized
      End If
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub

  ''' <summary>
  ''' Opens the online tutorial page through wp_ProcessInfo.
  ''' </summary>
  Private Sub tsmOrg_OnlineTutorialVideo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Try
      ' The wait cursor is shown for the length of the wp_ProcessInfo call.
      Me.Cursor = Cursors.WaitCursor
      wp_ProcessInfo("http://www.galbetia.com/EQMS/Video/Index.html")
      ' The arrow cursor is set back once wp_ProcessInfo returns.
      Me.Cursor = Cursors.Arrow
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub

  Private Sub tsmOrg_ControlPanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
  End Sub

  ''' <summary>
  ''' Single-instance screen for creating a database, using the same create-or-focus pattern as the
  ''' other organisation screens.
  ''' </summary>
  Private Sub tsmOrg_CreateDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Try
      '***************************************************************************************
      'This function/Event is used for  selecting the Create database
      '***************************************************************************************
      If IsNothing(ObjectForm.ObjFrmCreateDatabase) Then
        ObjectForm.ObjFrmCreateDatabase = New frmCreateDatabase
        ObjectForm.ObjFrmCreateDatabase.MdiParent = Me
        ObjectForm.ObjFrmCreateDatabase.Show()
      Else
        ObjectForm.ObjFrmCreateDatabase.Focus()
        ObjectForm.ObjFrmCreateDatabase.WindowState = FormWindowState.Maximized
      End If
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub
  ''' <summary>
  ''' Opens the getting-started document shipped under the application's Help folder.
  ''' </summary>
  Private Sub tsmOrg_GettingStarted_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Dim sl_HelpFileName As String = String.Empty
    Try
      ' The path is built by plain concatenation onto sl_ApplicationPath, so it assumes that value
      ' has no trailing backslash.
      sl_HelpFileName = sl_ApplicationPath + "\Help\Getting started-EQMS.doc"
      ' The existence check comes first, so a missing document gives a readable message instead of
      ' an exception from Process.Start.
      If File.Exists(sl_HelpFileName) = True Then
        ' Process.Start with a document path launches whatever application the shell associates
        ' with the .doc extension.
        System.Diagnostics.Process.Start(sl_HelpFileName)
      Else
        MsgBox("Specified file not found", MsgBoxStyle.Critical, "QuotationTracker")
      End If
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub

  ''' <summary>
  ''' Opens the vendor home page through wp_ProcessInfo. This handler has no Try block, so any
  ''' exception from the call leaves the handler.
  ''' </summary>
  Private Sub tsmOrg_Galbetia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Me.Cursor = Cursors.WaitCursor
    wp_ProcessInfo("http://www.galbetia.com?Source=EQMS_Exe")
    Me.Cursor = Cursors.Arrow
  End Sub

  ''' <summary>
  ''' Opens the product page through wp_ProcessInfo. Like the handler above, it has no Try block of
  ''' its own.
  ''' </summary>
  Private Sub tsmOrg_GalbetiaEQMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Me.Cursor = Cursors.WaitCursor
    wp_ProcessInfo("http://www.galbetia.com/EQMS?Source=EQMS_Exe")
    Me.Cursor = Cursors.Arrow
  End Sub

  ''' <summary>
  ''' Menu entry for backing up attachments. The work is done entirely in wp_DMS_Backup.
  ''' </summary>
  Private Sub tsmOrg_AttachBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Try
      ' Any failure inside wp_DMS_Backup is caught below and shown in a message box.
      wp_DMS_Backup()
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub

  ''' <summary>
  ''' Menu entry for restoring attachments. The work is done entirely in wp_DMS_Restore.
  ''' </summary>
  Private Sub tsmOrg_AttachRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Try
      wp_DMS_Restore()
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub

  ''' <summary>
  ''' Thin wrapper: only the error message box is added around wp_BackUp.
  ''' </summary>
  Private Sub tsmOrg_Backup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    '************************************************************************************
    'This procedure is used to take backup of the quotationtracker database
    '************************************************************************************
    Try
      wp_BackUp()
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub

  ''' <summary>
  ''' Thin wrapper: only the error message box is added around wp_Restore.
  ''' </summary>
  Private Sub tsmOrg_Restore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    '************************************************************************************
    'This procedure is used to restore the quotationtracker database
    '************************************************************************************
    Try
      wp_Restore()
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub

  ''' <summary>
  ''' Shows the registration form through frmRegister, used without New.
  ''' </summary>
  Private Sub tsmRegisteredTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    '************************************************************************************
    'This procedure is used to register the product with the Company By entering Company
    '************************************************************************************
    Try
      ' The parent is set to ow_Main rather than Me, so this line relies on ow_Main referring to
      ' the main MDI window.
      frmRegister.MdiParent = ow_Main
      frmRegister.Show()
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub

  ''' <summary>
  ''' Opens the INI settings screen held in ObjFrmAdmin. This field belongs to the form itself, not
  ''' to the ObjectForm slots.
  ''' </summary>
  Private Sub tsmOrg_INISetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Try
      ' ObjFrmAdmin is Nothing at this test.
      If IsNothing(ObjFrmAdmin) Then
        ' The next two lines dereference ObjFrmAdmin, so this call must have assigned it before
        ' they run.
        wp_EditionINISettings()
        ObjFrmAdmin.MdiParent = Me
        ObjFrmAdmin.Show()
      Else
        ObjFrmAdmin.Focus()
        ' Unlike most screens here, an open settings window is restored to Normal size rather than
        ' maximized.
        ObjFrmAdmin.WindowState = FormWindowState.Normal
      End If
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub

  Private Sub tsmOrg_Upload_Product_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Try
      '***************************************************************************************
      'This function/Event is used for selecting the Uploading Products
      '***************************************************************************************
      ' No form of the program uploads products (the slot named lblWarining).
      MsgBox(gs_PendingMSG, MsgBoxStyle.Information, "QuotationTracker")
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub

  ''' <summary>
  ''' Single-instance screen for uploading customers.
  ''' </summary>
  Private Sub tsmOrg_Upload_Customer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Try
      '***************************************************************************************
      'This function/Event is used for selecting the Uploading Customers
      '***************************************************************************************
      If IsNothing(ObjectForm.ObjFrmUploadCustomer) Then
        ' No CallingFrm is set here, unlike the enquiry upload handler below.
        ObjectForm.ObjFrmUploadCustomer = New frmUploadCustomer
        ObjectForm.ObjFrmUploadCustomer.MdiParent = Me
        ObjectForm.ObjFrmUploadCustomer.Show()
      Else
        ObjectForm.ObjFrmUploadCustomer.Focus()
        ObjectForm.ObjFrmUploadCustomer.WindowState = FormWindowState.Maximized
      End If
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub

  ''' <summary>
  ''' Single-instance screen for uploading enquiries, scoped to the organisation.
  ''' </summary>
  Private Sub tsmOrg_Upload_Enquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Try
      '**********************************************************************************
      'This function/Event is used for selecting the Uploading Enquiries
      '**********************************************************************************
      If IsNothing(ObjectForm.ObjFrmUploadEnquiry) Then
        ObjectForm.ObjFrmUploadEnquiry = New frmUploadEnquiry
        ' CallingFrm is set before MdiParent and Show, so the value is already in place when Load
        ' runs.
        ObjectForm.ObjFrmUploadEnquiry.CallingFrm = "Organization"
        ObjectForm.ObjFrmUploadEnquiry.MdiParent = Me
        ObjectForm.ObjFrmUploadEnquiry.Show()
      Else
        ObjectForm.ObjFrmUploadEnquiry.Focus()
        ObjectForm.ObjFrmUploadEnquiry.WindowState = FormWindowState.Maximized
      End If
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub

  ''' <summary>
  ''' Single-instance tax screen, using the same create-or-focus pattern as the other organisation
  ''' screens.
  ''' </summary>
  Private Sub tsmOrg_Tax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Try
      '************************************************************************************
      'This function/Event is used for management of Tax
      '************************************************************************************
      If IsNothing(ObjectForm.ObjFrmTax) Then
        ObjectForm.ObjFrmTax = New frmTax
        ObjectForm.ObjFrmTax.MdiParent = Me
        ObjectForm.ObjFrmTax.Show()
      Else
        ObjectForm.ObjFrmTax.Focus()
        ObjectForm.ObjFrmTax.WindowState = FormWindowState.Maximized
      End If
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub

  Private Sub tsmOrg_Upgrade1to2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
  End Sub

  Private Sub tsmOrg_Upgrade2to3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
  End Sub
  Private Sub tsmOrg_Upgrade3to4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
  End Sub
  ''' <summary>
  ''' Clears the data only after the user confirms the warning dialog.
  ''' </summary>
  Private Sub tsmOrg_Zap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    ' The confirmation dialog defaults to Button2, the No button. Pressing Enter straight away
    ' therefore cancels the operation. Chr(13) followed by Chr(10) splits the prompt over two
    ' lines.
    Try
      '***************************************************************************************************************
      'This procedure is used to delete the data from all the tables. The structure of tables is not deleted.
      '***************************************************************************************************************
      If MessageBox.Show("Warning !!! This operation will delete all the data." + Chr(13) + Chr(10) + "Are you sure you want to delete the data ?", "Zap Database", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
        ' Reached only when the dialog returns Yes. Any other answer leaves the handler without
        ' touching the data.
        wp_Zap()
      End If
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub
#End Region

#Region " After touch Menu "
  ''' <summary>
  ''' The Try block is empty, so clicking this item shows nothing.
  ''' </summary>
  Private Sub tsmOrg_Aboutus_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    Try
      '************************************************************************************
      'This function/Event is used for Showing the Information about the current version of
      'Software
      '************************************************************************************
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub
#End Region

#Region " My My specific Menu "
  ''' <summary>
  ''' Personal follow-up screen, passed to wp_ShowChild with CallingFrm set to "My". This slot is
  ''' separate from the organisation follow-up slot.
  ''' </summary>
  Private Sub tsmMy_Followup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Try
      ' A separate ObjectForm slot lets the personal and organisation follow-up windows be open at
      ' the same time.
      wp_ShowChild(ObjectForm.ObjFrmFollowUp_My, Sub(f) f.CallingFrm = "My")
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub
  ''' <summary>
  ''' Personal MIS screen, kept in objfrmMyMIS_My with CallingFrm set to "My".
  ''' </summary>
  Private Sub tsmMy_MIS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Try
      ' Three separate slots are used for the MIS screen: objfrmMyMIS_My, objfrmMyMIS_Team and
      ' objfrmMyMIS_Org. Each one differs only in the CallingFrm value its lambda sets.
      wp_ShowChild(ObjectForm.objfrmMyMIS_My, Sub(f) f.CallingFrm = "My")
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub

  ''' <summary>
  ''' The personal dashboard is delegated to wp_ShowDashboard with the scope string "My".
  ''' </summary>
  Private Sub tsmMy_Dashboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Try
      '********************************************************************************************
      'This function/Event is used for selecting the My Dashboard
      '********************************************************************************************
      wp_ShowDashboard("My")
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub

  ''' <summary>
  ''' Single-instance profile-rights screen, even though it sits in the personal menu region.
  ''' </summary>
  Private Sub tsmOrg_Profile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Try
      '********************************************************************************************
      'This function/Event is used for selecting the Profile Rights
      '********************************************************************************************
      If IsNothing(ObjectForm.ObjFrmProfileRights) Then
        ObjectForm.ObjFrmProfileRights = New frmProfileRights
        ObjectForm.ObjFrmProfileRights.MdiParent = Me
        ObjectForm.ObjFrmProfileRights.Show()
      Else
        ObjectForm.ObjFrmProfileRights.Focus()
        ObjectForm.ObjFrmProfileRights.WindowState = FormWindowState.Maximized
      End If
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub

  ''' <summary>
  ''' Single-instance SMS screen opened from the personal menu.
  ''' </summary>
  Private Sub tsmMy_UtilitySMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Try
      ' The objfrmSMS slot decides between creating a new window and reusing the open one.
      If IsNothing(ObjectForm.objfrmSMS) Then
        ObjectForm.objfrmSMS = New frmSMS()
        ObjectForm.objfrmSMS.MdiParent = Me
        ' p_CallingFrm is assigned before Show so the value is already in place when the form's
        ' Load event runs on the first Show. My SMS goes to the user's customers.
        ObjectForm.objfrmSMS.p_CallingFrm = "Customer"
        ObjectForm.objfrmSMS.Show()
      Else
        ObjectForm.objfrmSMS.Focus()
        ' A window that is already open keeps the p_CallingFrm value it was given when created, and is
        ' restored to Normal size, not maximized.
        ObjectForm.objfrmSMS.WindowState = FormWindowState.Normal
      End If
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub

  ''' <summary>
  ''' Single-instance mail screen opened from the personal menu, following the same steps as the SMS
  ''' handler.
  ''' </summary>
  Private Sub tsmMy_UtilityEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Try
      If IsNothing(ObjectForm.objfrmEmail) Then
        ObjectForm.objfrmEmail = New frmEmail()
        ObjectForm.objfrmEmail.MdiParent = Me
        ' As with the SMS screen, p_CallingFrm is set before Show so the form's Load event sees it.
        ObjectForm.objfrmEmail.p_CallingFrm = "Customer"
        ObjectForm.objfrmEmail.Show()
      Else
        ObjectForm.objfrmEmail.Focus()
        ' An open mail window is restored to Normal size and keeps its earlier p_CallingFrm value.
        ObjectForm.objfrmEmail.WindowState = FormWindowState.Normal
      End If
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub

  Private Sub tsmMy_Profile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Try
      '********************************************************************************************
      'This function/Event is used for selecting the My Profile
      '********************************************************************************************
      ' No form of the program is the My Profile screen (frmMy_Profile).
      MsgBox(gs_PendingMSG, MsgBoxStyle.Information, "QuotationTracker")
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub
#End Region

#Region " Team My specific Menu "
  ''' <summary>
  ''' Team MIS screen, kept in its own slot with CallingFrm set to "Team".
  ''' </summary>
  Private Sub tsmTM_TeamMIS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Try
      ' Uses the same helper and lambda pattern as the personal and organisation MIS handlers, but
      ' with a different slot.
      wp_ShowChild(ObjectForm.objfrmMyMIS_Team, Sub(f) f.CallingFrm = "Team")
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub
#End Region

#Region " Current Version "
  Private Sub tsmOrg_CurrentDatabaseVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
  End Sub
#End Region

#Region " Reminder Timer "
  ''' <summary>
  ''' On each tick of tmrReminder, the reminder display is delegated to wp_ShowReminder. The handler
  ''' is bound through its Handles clause.
  ''' </summary>
  Private Sub tmrReminder_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrReminder.Tick
    ' This call has no Try block, so any exception from wp_ShowReminder escapes the tick handler.
    wp_ShowReminder()
  End Sub
#End Region

#Region " Report "
  ''' <summary>
  ''' Single-instance report screen, scoped to the organisation.
  ''' </summary>
  Private Sub tsmOrg_Report_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Try
      '********************************************************************************************
      'This function/Event is used for selecting the Report
      '********************************************************************************************
      If IsNothing(ObjectForm.ObjFrmReports) Then
        ObjectForm.ObjFrmReports = New frmReports
        ' The scope is assigned before Show, so the report form's Load event sees "Organization".
        ObjectForm.ObjFrmReports.CallingFrm = "Organization"
        ObjectForm.ObjFrmReports.MdiParent = Me
        ObjectForm.ObjFrmReports.Show()
      Else
        ObjectForm.ObjFrmReports.Focus()
        ObjectForm.ObjFrmReports.WindowState = FormWindowState.Maximized
      End If
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub

  ''' <summary>
  ''' Organisation MIS screen, handed to wp_ShowChild with its own slot.
  ''' </summary>
  Private Sub tsmOrg_MIS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Try
      wp_ShowChild(ObjectForm.objfrmMyMIS_Org, Sub(f) f.CallingFrm = "Organization")
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub
#End Region

#Region " Migration "
  ''' <summary>
  ''' Upgrades the data to version 5, but only when the stored version is exactly 4. Versions 1 to 3
  ''' get a message naming the next step to run first. Version 5 gets an "already updated" notice.
  ''' Any other value, such as 0 or 6, matches no branch and the handler does nothing.
  ''' </summary>
  Private Sub tsmUpgradeFrom4To5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Dim MaxVer As Integer
    Dim SQLstr As String
    Try
      '**********************************************************************************************
      'MaxVer This variable is used for Store current data version Number.
      'SQLstr This variable is used for Check Latest data version Number and store into MaxVer .
      '**********************************************************************************************
      SQLstr = "SELECT MAX(davID) AS MaxVerID FROM DataVersion "
      ' The highest davID in DataVersion is taken as the current version. If the table is empty,
      ' MAX returns NULL and CInt of DBNull throws. That exception is caught below and shown as a
      ' message.
      MaxVer = CInt(clsDataStore.Access.GetSingleValue(SQLstr))
      '**********************************************************************************************
      'Below three conditional block is used to check current version is between 1,2,3 then it through
      'A warning of request  to  upgrade  latest version.
      '**********************************************************************************************
      If MaxVer = 1 Then
        ' Version 1 is two steps behind the first step this handler performs, so the user is sent
        ' back to the 1-to-2 migration.
        MsgBox("Please first migrate From 1 To 2", MsgBoxStyle.Exclamation, "QuotationTracker")
        Exit Sub
      End If

      ' The checks run one after another and each matching branch exits. As a result, at most one
      ' message or migration happens per click.
      If MaxVer = 2 Then
        MsgBox("Please first migrate From 2 To 3", MsgBoxStyle.Exclamation, "QuotationTracker")
        Exit Sub
      End If

      ' Worked example: a stored maximum of 3 lands here and the user is told to run the 3-to-4
      ' step first.
      If MaxVer = 3 Then
        ' The wait cursor here only covers the message box, and it is reset straight afterwards.
        Me.Cursor = Cursors.WaitCursor
        MsgBox("Please first migrate From 3 To 4", MsgBoxStyle.Exclamation, "QuotationTracker")
        Me.Cursor = Cursors.Arrow
        Exit Sub
      End If

      '**********************************************************************************************
      'Code of Version from Version 4 to Version 5
      '**********************************************************************************************
      If MaxVer = 4 Then
        ' Worked example: a stored maximum of 4 runs the migration to 5, with the wait cursor
        ' shown for its duration.
        Me.Cursor = Cursors.WaitCursor
        ' wp_StartMigration catches its own errors, so control always returns here and the cursor
        ' is reset on the next line.
        wp_StartMigration(5)
        Me.Cursor = Cursors.Arrow
        Exit Sub
      End If

      '**********************************************************************************************
      'If MaxVer is Five then show warning to client his version is latest.
      '**********************************************************************************************
      If MaxVer = 5 Then
        ' Shown only when the stored maximum is exactly 5.
        MsgBox("Data version is already updated.", MsgBoxStyle.Exclamation, "QuotationTracker")
      End If

    Catch ex As Exception
      ' This also covers a failure to read the version, such as a database or cast error from the
      ' query above.
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub
#End Region


#End Region


End Class
