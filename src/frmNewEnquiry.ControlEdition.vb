' Tailors the new-enquiry form to the edition held in lg_Edition. It hides the fields, tabs and
' menu items that edition does not use and moves the remaining controls into a tighter
' arrangement. Editions 1, 2 and 3 collapse the form to a single left-hand column, and editions 4
' and 7 stack a second column of enquiry fields on the right. Edition 5 instead reveals extra
' items, calls the four wp_Get_CP_ methods and sets the financial-year menus from
' FinancialYear.IsEnable. A final step for lg_LicenseType 3 sets the attachment tabs for edition
' 5, reading CallingFrm and wb_EnableAttachment_S along the way and writing only to the form's
' controls.
Option Strict Off
Option Explicit On

Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Outlook
Imports System.Data.OleDb
Imports System.Data.Common
Imports QuotationTracker.clsMain.Temp
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl
Partial Public Class frmNewEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction


#Region "EnquHeader"
    ''' <summary>
    ''' Outside edition 5 and the license step at the end, every assignment only hides or
    ''' repositions a control, so each edition subtracts from the designer layout and never restores
    ''' it. An lg_Edition value with no case, such as 6, leaves the designer layout untouched. For
    ''' editions other than 5, repeating the call assigns the same values again and changes nothing.
    ''' </summary>
    Private Sub wp_SetControlEdition()
        ' An exception ends the method at the failing line. Controls already changed stay changed,
        ' and the license-type-3 step is skipped.
        Try
            Select Case lg_Edition
                ' Edition 1 hides the most of any case: contact extras, the classification combos
                ' with their add and refresh buttons, the link, lead-contact and Notify tabs, the
                ' print and options menus, the source row, the extended search fields and the
                ' date-filter name row.
                Case 1 'Software House
                    btnCustOpen.Visible = False
                    btnEmail.Visible = False
                    btnWww.Visible = False
                    txtWebsite.Visible = False
                    lblWebsite.Visible = False
                    lblPriority.Visible = False
                    cboPriority.Visible = False
                    btnAddPriority.Visible = False
                    bntRefreshPriority.Visible = False
                    lblReferredby.Visible = False
                    txtReferredBy.Visible = False
                    txtAttendedBy.Visible = False
                    lblAttendedBy.Visible = False
                    lblCustType.Visible = False
                    cboCustType.Visible = False
                    btnAddCustomerType.Visible = False
                    btnCustomerRefresh.Visible = False
                    lblRegion.Visible = False
                    cboRegion.Visible = False
                    btnAddRegion.Visible = False
                    btnRefreshRegion.Visible = False
                    lblEnqTime.Visible = False
                    dtpEnqTime.Visible = False
                    tsddOptions.Visible = False
                    utcNewEnquiry.VisibleTabs("EHLink").Visible = False
                    lblMobile.Visible = False
                    txtMobileNo.Visible = False
                    lblSource.Visible = False
                    cboSource.Visible = False
                    btnAddSource.Visible = False
                    btnRefreshSource.Visible = False
                    lblLeadStage.Visible = False
                    cboEnqStage.Visible = False
                    btnAddEnqStage.Visible = False
                    btnRefreshEnqStage.Visible = False
                    utcNewEnquiry.VisibleTabs("EnqLeadContact").Visible = False
                    ' txtName and txtEmailId take width 301, and the buttons beside them are
                    ' hidden in this case.
                    txtName.Width = 301
                    txtEmailId.Width = 301
                    lblSearchCombo.Visible = False
                    cboSearchCombo.Visible = False
                    cboSearchValue.Visible = False
                    lblSearchText.Visible = False
                    cboSearchText.Visible = False
                    txtSearchValue.Visible = False
                    ' The search box keeps only the name search. Its label and text box move to
                    ' the top row, and the Search and Show All buttons sit on the row at y 46, at
                    ' x 205 and x 19.
                    lblSearchName.Location = New System.Drawing.Point(20, 11)
                    txtSName.Location = New System.Drawing.Point(88, 8)
                    txtSName.Size = New System.Drawing.Size(192, 23)
                    btnSerach.Location = New System.Drawing.Point(205, 46)
                    btnShowAll.Location = New System.Drawing.Point(19, 46)
                    btnSearchClose.Location = New System.Drawing.Point(298, 5)
                    ' Order matters here. Height is assigned while the group box is expanded, so
                    ' 115 becomes its expanded height. It is collapsed afterwards so the form
                    ' opens with the search box closed.
                    SearchBox.Width = 350
                    SearchBox.Expanded = True
                    SearchBox.Height = 115
                    SearchBox.Expanded = False

                    lblTeam.Visible = False
                    cboTeam.Visible = False
                    btnAddTeam.Visible = False
                    btnRefreshTeam.Visible = False
                    tsddbPrint.Visible = False
                    lblEnqType.Visible = False
                    cboEnqType.Visible = False
                    btnAddEnqType.Visible = False
                    btnRefreshEnqType.Visible = False
                    lblClosureDate.Visible = False
                    dtpClosureDate.Visible = False
                    utcNewEnquiry.Tabs("Notify").Visible = False
                    ' Left column for this edition: labels sit at x 31 and inputs at x 130. Rows
                    ' are about 30 pixels apart: name 68, contact 98, telephone 204, email 234,
                    ' assigned-to 264, amount 295, status 324. The address row at 132 is followed
                    ' by a 72-pixel gap before telephone, more than between any other two rows.
                    lblName.Location = New Point(31, 68)
                    txtName.Location = New Point(130, 67)
                    btnCustOpen.Location = New Point(405, 72)
                    picCustomer.Location = New Point(104, 67)
                    lblContactPerson.Location = New Point(31, 98)
                    txtContactPerson.Location = New Point(130, 97)

                    lblAddress.Location = New Point(31, 132)
                    txtAddress.Location = New Point(130, 128)

                    lblTelephone.Location = New Point(31, 204)
                    txtTelNo.Location = New Point(130, 201)

                    lblEmailId.Location = New Point(31, 234)
                    txtEmailId.Location = New Point(130, 231)
                    txtEmailId.Width = 301
                    lblAssignedTo.Location = New Point(31, 264)
                    cboEmpAssignedTo.Location = New Point(130, 261)
                    btnAddEmployee.Location = New Point(378, 264)
                    btnRefreshEmployee.Location = New Point(405, 264)

                    lblAmount.Location = New Point(31, 295)
                    txtAmount.Location = New Point(130, 291)

                    lblStatus.Location = New Point(31, 324)
                    txtStatus.Location = New Point(129, 321)

                    ' Enquiry date moves to the top right of the reduced form, with its label at x
                    ' 275 and its picker at x 333.
                    lblEnqDate.Location = New Point(275, 35)
                    dtpEnqDate.Location = New Point(333, 32)
                    ' The previous, current, next and financial-year menu items are hidden, and
                    ' the date filter keeps only its from and to pickers.
                    tsmiPrevious.Visible = False
                    tsmiCurrent.Visible = False
                    tsmiNext.Visible = False
                    tsmiFinancialYear.Visible = False
                    lblDate.Visible = False
                    cboDateFilter.Visible = False
                    lblDateFilterName.Visible = False
                    txtDateFilterName.Visible = False
                    btnDateFilterSearch.Visible = False
                    ' The from and to pickers move to the group's top row at y 14, with labels at
                    ' x 17 and x 218.
                    lblFromDate.Location = New Point(17, 18)
                    dtpFromDate.Location = New Point(88, 14)

                    lblToDate.Location = New Point(218, 18)
                    dtpToDate.Location = New Point(243, 14)

                    ' With no filter-name row, the Filter button sits at (260, 64) and the group
                    ' is 150 high. That is 15 less than the 165 used by editions 2, 3, 4 and 7,
                    ' which keep the name row at y 44 to 47.
                    btnFilter.Location = New Point(260, 64)
                    uegbDateFilter.Height = 150

                ' Edition 2 differs from edition 1 in two ways. It also hides the attachment tab,
                ' but it leaves the source row, the search box and the date-filter name row as
                ' designed.
                Case 2 'Info Tech
                    utcNewEnquiry.VisibleTabs("EHAttachment").Visible = False
                    utcNewEnquiry.VisibleTabs("EHLink").Visible = False
                    btnEmail.Visible = False
                    btnWww.Visible = False
                    txtWebsite.Visible = False
                    lblWebsite.Visible = False
                    lblPriority.Visible = False
                    cboPriority.Visible = False
                    btnAddPriority.Visible = False
                    bntRefreshPriority.Visible = False
                    lblReferredby.Visible = False
                    txtReferredBy.Visible = False
                    txtAttendedBy.Visible = False
                    lblAttendedBy.Visible = False
                    btnAddCustomerType.Visible = False
                    btnCustomerRefresh.Visible = False
                    btnAddRegion.Visible = False
                    btnRefreshRegion.Visible = False
                    lblEnqTime.Visible = False
                    dtpEnqTime.Visible = False
                    lblMobile.Visible = False
                    txtMobileNo.Visible = False
                    lblCustType.Visible = False
                    cboCustType.Visible = False
                    lblRegion.Visible = False
                    cboRegion.Visible = False
                    lblLeadStage.Visible = False
                    cboEnqStage.Visible = False
                    btnAddEnqStage.Visible = False
                    btnRefreshEnqStage.Visible = False
                    lblTeam.Visible = False
                    cboTeam.Visible = False
                    btnAddTeam.Visible = False
                    btnRefreshTeam.Visible = False
                    tsddOptions.Visible = False
                    utcNewEnquiry.VisibleTabs("EnqLeadContact").Visible = False
                    lblEnqType.Visible = False
                    cboEnqType.Visible = False
                    btnAddEnqType.Visible = False
                    btnRefreshEnqType.Visible = False
                    lblClosureDate.Visible = False
                    dtpClosureDate.Visible = False
                    tsddbPrint.Visible = False
                    btnCustOpen.Visible = False

                    ' Only txtName is widened here; the email width is set with its own row below.
                    txtName.Width = 301
                    utcNewEnquiry.Tabs("Notify").Visible = False
                    lblName.Location = New Point(31, 68)
                    txtName.Location = New Point(130, 67)
                    btnCustOpen.Location = New Point(405, 72)
                    picCustomer.Location = New Point(104, 67)
                    lblContactPerson.Location = New Point(31, 98)
                    txtContactPerson.Location = New Point(130, 97)

                    lblAddress.Location = New Point(31, 132)
                    txtAddress.Location = New Point(130, 128)

                    lblTelephone.Location = New Point(31, 204)
                    txtTelNo.Location = New Point(130, 201)

                    lblEmailId.Location = New Point(31, 234)
                    txtEmailId.Location = New Point(130, 231)
                    txtEmailId.Width = 301

                    ' Because source stays visible, it takes the row at y 264 that edition 1 gives
                    ' to assigned-to. Each row after it moves down one step: assigned-to from 264
                    ' to 295, amount from 295 to 324 and status from 324 to 353.
                    lblSource.Location = New Point(31, 264)
                    cboSource.Location = New Point(130, 261)
                    btnAddSource.Location = New Point(378, 265)
                    btnRefreshSource.Location = New Point(405, 265)
                    ' At width 242 and starting at x 130, the source combo ends at x 372, just
                    ' left of its add button at x 378.
                    cboSource.Width = 242

                    lblAssignedTo.Location = New Point(31, 295)
                    cboEmpAssignedTo.Location = New Point(130, 291)
                    btnAddEmployee.Location = New Point(378, 297)
                    btnRefreshEmployee.Location = New Point(405, 297)

                    lblAmount.Location = New Point(31, 324)
                    txtAmount.Location = New Point(130, 321)

                    lblStatus.Location = New Point(31, 353)
                    txtStatus.Location = New Point(129, 352)

                    lblEnqDate.Location = New Point(275, 35)
                    dtpEnqDate.Location = New Point(333, 32)
                    tsmiPrevious.Visible = False
                    tsmiCurrent.Visible = False
                    tsmiNext.Visible = False
                    tsmiFinancialYear.Visible = False
                    lblDate.Visible = False
                    cboDateFilter.Visible = False
                    btnDateFilterSearch.Visible = False
                    lblFromDate.Location = New Point(17, 18)
                    dtpFromDate.Location = New Point(88, 14)

                    lblToDate.Location = New Point(218, 18)
                    dtpToDate.Location = New Point(243, 14)

                    ' With the filter-name row at y 44 to 47, the Filter button drops to (316, 84)
                    ' and the group grows to 165.
                    btnFilter.Location = New Point(316, 84)
                    lblDateFilterName.Location = New Point(17, 47)
                    txtDateFilterName.Location = New Point(88, 44)

                    uegbDateFilter.Height = 165

                ' Edition 3 uses the same single-column coordinates as edition 2 and also hides
                ' both the EHAttachment and EHAttachments tabs. Unlike edition 2, it leaves the
                ' customer-open button visible at x 405.
                Case 3 'Med
                    utcNewEnquiry.VisibleTabs("EHAttachment").Visible = False
                    utcNewEnquiry.VisibleTabs("EHLink").Visible = False
                    utcNewEnquiry.VisibleTabs("EnqLeadContact").Visible = False
                    utcNewEnquiry.Tabs("EHAttachments").Visible = False
                    utcNewEnquiry.Tabs("Notify").Visible = False
                    tsddbPrint.Visible = False

                    btnEmail.Visible = False
                    btnWww.Visible = False
                    txtWebsite.Visible = False
                    lblWebsite.Visible = False
                    lblPriority.Visible = False
                    cboPriority.Visible = False
                    btnAddPriority.Visible = False
                    bntRefreshPriority.Visible = False
                    lblReferredby.Visible = False
                    txtReferredBy.Visible = False
                    txtAttendedBy.Visible = False
                    lblAttendedBy.Visible = False
                    btnAddCustomerType.Visible = False
                    btnCustomerRefresh.Visible = False
                    btnAddRegion.Visible = False
                    btnRefreshRegion.Visible = False
                    lblEnqTime.Visible = False
                    dtpEnqTime.Visible = False
                    lblMobile.Visible = False
                    txtMobileNo.Visible = False
                    lblCustType.Visible = False
                    cboCustType.Visible = False
                    lblRegion.Visible = False
                    cboRegion.Visible = False
                    lblLeadStage.Visible = False
                    cboEnqStage.Visible = False
                    btnAddEnqStage.Visible = False
                    btnRefreshEnqStage.Visible = False
                    tsddOptions.Visible = False
                    lblTeam.Visible = False
                    cboTeam.Visible = False
                    btnAddTeam.Visible = False
                    btnRefreshTeam.Visible = False
                    lblEnqType.Visible = False
                    cboEnqType.Visible = False
                    btnAddEnqType.Visible = False
                    btnRefreshEnqType.Visible = False
                    lblClosureDate.Visible = False
                    dtpClosureDate.Visible = False
                    txtName.Width = 301
                    lblName.Location = New Point(31, 68)
                    txtName.Location = New Point(130, 67)
                    ' This Size replaces the 301 width set just above. The name box therefore ends
                    ' 264 wide and stops at x 394, clear of btnCustOpen at x 405.
                    txtName.Size = New Size(264, 23)
                    btnCustOpen.Location = New Point(405, 72)
                    picCustomer.Location = New Point(104, 67)
                    lblContactPerson.Location = New Point(31, 98)
                    txtContactPerson.Location = New Point(130, 97)

                    lblAddress.Location = New Point(31, 132)
                    txtAddress.Location = New Point(130, 128)

                    lblTelephone.Location = New Point(31, 204)
                    txtTelNo.Location = New Point(130, 201)

                    lblEmailId.Location = New Point(31, 234)
                    txtEmailId.Location = New Point(130, 231)
                    txtEmailId.Width = 301

                    lblSource.Location = New Point(31, 264)
                    cboSource.Location = New Point(130, 261)
                    btnAddSource.Location = New Point(378, 265)
                    btnRefreshSource.Location = New Point(405, 265)
                    cboSource.Width = 242

                    lblAssignedTo.Location = New Point(31, 295)
                    cboEmpAssignedTo.Location = New Point(130, 291)
                    btnAddEmployee.Location = New Point(378, 297)
                    btnRefreshEmployee.Location = New Point(405, 297)

                    lblAmount.Location = New Point(31, 324)
                    txtAmount.Location = New Point(130, 321)

                    lblStatus.Location = New Point(31, 353)
                    txtStatus.Location = New Point(129, 352)

                    lblEnqDate.Location = New Point(275, 35)
                    dtpEnqDate.Location = New Point(333, 32)
                    tsmiPrevious.Visible = False
                    tsmiCurrent.Visible = False
                    tsmiNext.Visible = False
                    tsmiFinancialYear.Visible = False
                    lblDate.Visible = False
                    cboDateFilter.Visible = False
                    btnDateFilterSearch.Visible = False
                    lblFromDate.Location = New Point(17, 18)
                    dtpFromDate.Location = New Point(88, 14)

                    lblToDate.Location = New Point(218, 18)
                    dtpToDate.Location = New Point(243, 14)

                    btnFilter.Location = New Point(316, 84)
                    lblDateFilterName.Location = New Point(17, 47)
                    txtDateFilterName.Location = New Point(88, 44)
                    uegbDateFilter.Height = 165

                ' Editions 4 and 7 keep most fields and move the enquiry details into a right-hand
                ' column. Labels sit at x 484, inputs at x 604, add buttons at x 854 and refresh
                ' buttons at x 880. Rows run from y 36 (date) down to y 264 (amount).
                Case 4 'ERP
                    ' Edition 4 hides both attachment tabs; edition 7 leaves them as designed.
                    utcNewEnquiry.VisibleTabs("EHAttachment").Visible = False
                    utcNewEnquiry.VisibleTabs("EHAttachments").Visible = False
                    lblAttendedBy.Visible = False
                    txtAttendedBy.Visible = False
                    lblEnqType.Visible = False
                    cboEnqType.Visible = False
                    btnAddEnqType.Visible = False
                    btnRefreshEnqType.Visible = False
                    lblClosureDate.Visible = False
                    dtpClosureDate.Visible = False
                    ' When CallingFrm is "My", the SMS and mail execution menu items are hidden as
                    ' well.
                    If CallingFrm = "My" Then
                        tsmiSmsExec.Visible = False
                        tsmiMailExec.Visible = False
                    End If
                    utcNewEnquiry.Tabs("Notify").Visible = False
                    lblTeam.Visible = False
                    cboTeam.Visible = False
                    btnAddTeam.Visible = False
                    btnRefreshTeam.Visible = False
                    lblEnqDate.Location = New Point(484, 36)
                    dtpEnqDate.Location = New Point(604, 34)
                    ' Enquiry time shares the date row, with its picker at x 804 to the right of
                    ' the date picker at x 604.
                    lblEnqTime.Location = New Point(760, 36)
                    dtpEnqTime.Location = New Point(804, 34)
                    lblSource.Location = New Point(484, 72)
                    cboSource.Location = New Point(604, 70)
                    btnAddSource.Location = New Point(854, 72)
                    btnRefreshSource.Location = New Point(880, 72)

                    lblPriority.Location = New Point(484, 104)
                    cboPriority.Location = New Point(604, 102)
                    btnAddPriority.Location = New Point(854, 104)
                    bntRefreshPriority.Location = New Point(880, 104)

                    lblLeadStage.Location = New Point(484, 138)
                    cboEnqStage.Location = New Point(604, 134)
                    btnAddEnqStage.Location = New Point(854, 138)
                    btnRefreshEnqStage.Location = New Point(880, 138)

                    lblReferredby.Location = New Point(484, 168)
                    txtReferredBy.Location = New Point(604, 165)

                    lblAssignedTo.Location = New Point(484, 200)
                    cboEmpAssignedTo.Location = New Point(604, 196)
                    btnAddEmployee.Location = New Point(854, 200)
                    btnRefreshEmployee.Location = New Point(880, 200)

                    lblStatus.Location = New Point(484, 234)
                    txtStatus.Location = New Point(604, 230)

                    lblAmount.Location = New Point(484, 264)
                    txtAmount.Location = New Point(604, 259)
                    ' Only the financial-year item is hidden here. The previous, current and next
                    ' items that editions 1 to 3 hide stay visible.
                    tsmiFinancialYear.Visible = False
                    lblDate.Visible = False
                    cboDateFilter.Visible = False
                    btnDateFilterSearch.Visible = False
                    lblFromDate.Location = New Point(17, 18)
                    dtpFromDate.Location = New Point(88, 14)

                    lblToDate.Location = New Point(218, 18)
                    dtpToDate.Location = New Point(243, 14)

                    btnFilter.Location = New Point(316, 84)
                    lblDateFilterName.Location = New Point(17, 47)
                    txtDateFilterName.Location = New Point(88, 44)

                    uegbDateFilter.Height = 165

                    ' The history menu item is hidden last for edition 4; edition 7 hides it
                    ' first, with the same result.
                    tsmiHistory.Visible = False


                ' Edition 7 repeats edition 4's hiding and coordinates exactly, differing only in
                ' leaving the two attachment tabs untouched.
                Case 7 'Comm
                    tsmiHistory.Visible = False
                    lblAttendedBy.Visible = False
                    txtAttendedBy.Visible = False
                    lblEnqType.Visible = False
                    cboEnqType.Visible = False
                    btnAddEnqType.Visible = False
                    btnRefreshEnqType.Visible = False
                    lblClosureDate.Visible = False
                    dtpClosureDate.Visible = False
                    If CallingFrm = "My" Then
                        tsmiSmsExec.Visible = False
                        tsmiMailExec.Visible = False
                    End If
                    utcNewEnquiry.Tabs("Notify").Visible = False
                    lblTeam.Visible = False
                    cboTeam.Visible = False
                    btnAddTeam.Visible = False
                    btnRefreshTeam.Visible = False
                    lblEnqDate.Location = New Point(484, 36)
                    dtpEnqDate.Location = New Point(604, 34)
                    lblEnqTime.Location = New Point(760, 36)
                    dtpEnqTime.Location = New Point(804, 34)
                    lblSource.Location = New Point(484, 72)
                    cboSource.Location = New Point(604, 70)
                    btnAddSource.Location = New Point(854, 72)
                    btnRefreshSource.Location = New Point(880, 72)

                    lblPriority.Location = New Point(484, 104)
                    cboPriority.Location = New Point(604, 102)
                    btnAddPriority.Location = New Point(854, 104)
                    bntRefreshPriority.Location = New Point(880, 104)

                    lblLeadStage.Location = New Point(484, 138)
                    cboEnqStage.Location = New Point(604, 134)
                    btnAddEnqStage.Location = New Point(854, 138)
                    btnRefreshEnqStage.Location = New Point(880, 138)

                    lblReferredby.Location = New Point(484, 168)
                    txtReferredBy.Location = New Point(604, 165)

                    lblAssignedTo.Location = New Point(484, 200)
                    cboEmpAssignedTo.Location = New Point(604, 196)
                    btnAddEmployee.Location = New Point(854, 200)
                    btnRefreshEmployee.Location = New Point(880, 200)

                    lblStatus.Location = New Point(484, 234)
                    txtStatus.Location = New Point(604, 230)

                    lblAmount.Location = New Point(484, 264)
                    txtAmount.Location = New Point(604, 259)
                    tsmiFinancialYear.Visible = False
                    lblDate.Visible = False
                    cboDateFilter.Visible = False
                    btnDateFilterSearch.Visible = False
                    lblFromDate.Location = New Point(17, 18)
                    dtpFromDate.Location = New Point(88, 14)

                    lblToDate.Location = New Point(218, 18)
                    dtpToDate.Location = New Point(243, 14)

                    btnFilter.Location = New Point(316, 84)
                    lblDateFilterName.Location = New Point(17, 47)
                    txtDateFilterName.Location = New Point(88, 44)

                    uegbDateFilter.Height = 165

                ' Edition 5 is the only edition case that sets anything visible. It shows the
                ' Notify tab and tsmProductMore, hides only the link tab and leaves every other
                ' control as designed.
                Case 5 'Customer Project
                    utcNewEnquiry.Tabs("Notify").Visible = True
                    tsmProductMore.Visible = True
                    utcNewEnquiry.VisibleTabs("EHLink").Visible = False
                    If CallingFrm = "My" Then

                    End If
                    ' These four calls run one after another before the financial-year check. If
                    ' one throws, the rest of this case and the license step are skipped.
                    wp_Get_CP_CustomerSMS()
                    wp_Get_CP_CustomerMail()
                    wp_Get_CP_EmployeeSMS()
                    wp_Get_CP_EmployeeMail()
                    ' The FinancialYear object is created only to read IsEnable and is released at
                    ' once, with the flag kept in bIFY.
                    Dim oFy As New clsApp.DatePeriod.FinancialYear
                    Dim bIFY As Boolean = oFy.IsEnable
                    oFy = Nothing
                    ' One flag drives eight menu items: the financial-year menu with its current,
                    ' next and previous entries, and the matching tsmiQ set. They are always all
                    ' enabled or all disabled together.
                    If bIFY = True Then
                        tsmiFinancialYear.Enabled = True
                        tsmiFinanCurrent.Enabled = True
                        tsmiFinanNext.Enabled = True
                        tsmiFinanPrevious.Enabled = True
                        tsmiQFinancialYear.Enabled = True
                        tsmiQFinancialYearCurrent.Enabled = True
                        tsmiQFinancialYearNext.Enabled = True
                        tsmiQFinancialYearPrevious.Enabled = True
                    Else
                        tsmiFinancialYear.Enabled = False
                        tsmiFinanCurrent.Enabled = False
                        tsmiFinanNext.Enabled = False
                        tsmiFinanPrevious.Enabled = False
                        tsmiQFinancialYear.Enabled = False
                        tsmiQFinancialYearCurrent.Enabled = False
                        tsmiQFinancialYearNext.Enabled = False
                        tsmiQFinancialYearPrevious.Enabled = False
                    End If
            End Select

            ' **************** V.I.P Segment... *********************

            If lg_LicenseType = 3 Then
                ' Only license type 3 reaches this step, and within it only edition 5 has a case.
                ' It runs after the edition block, so its tab settings are the last ones applied.
                Select Case lg_Edition
                    Case 5
                        ' wb_EnableAttachment_S decides whether EHAttachments is shown, while
                        ' EHAttachment and EHLink are hidden either way.
                        If wb_EnableAttachment_S = True Then
                            utcNewEnquiry.VisibleTabs("EHAttachments").Visible = True
                        Else
                            utcNewEnquiry.VisibleTabs("EHAttachments").Visible = False
                        End If
                        utcNewEnquiry.VisibleTabs("EHAttachment").Visible = False
                        ' EHLink is reached through Tabs, the collection holding every tab of the
                        ' control, rather than VisibleTabs.
                        utcNewEnquiry.Tabs("EHLink").Visible = False
                End Select
            End If

        Catch ex As Exception
            ' The message box shows only the exception message under the caption QuotationTracker.
            ' The error is not rethrown, so the caller carries on with the form partly adjusted.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region


End Class
