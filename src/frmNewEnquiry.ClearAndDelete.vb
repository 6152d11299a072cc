' Notifies the employee assigned to a lead by mail and SMS, resets the form for a fresh lead, and
' deletes the current lead with its related data and files. Both notify methods read the employee
' chosen in cboEmpAssignedTo, look up that employee's contact details by ID, and build a message
' from wl_enqID and the name text, so they need wl_enqID to hold the lead's number. wp_Clear
' zeroes wl_enqID and wl_cusID, empties fields, detail tables and error marks, and reloads only
' the combos whose reload flags are set. wp_Delete removes the lead's child rows and then the lead
' in one transaction, then deletes its stored files.
Imports QuotationTracker.clsDataStore.Access
Imports clsApp.Utility.SMS
Partial Public Class frmNewEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "  Procedures  "

    ''' <summary>
    ''' Looks up the selected employee's name and email and mails them the lead number and name. If
    ''' the query returns no row, Rows(0) throws and the catch shows the message instead of sending.
    ''' </summary>
    Private Sub wp_Notify_EmployeeMail()
        ' The cursor is restored after the Try block, so it returns to the arrow whether or not an
        ' error was caught.
        Cursor = Cursors.WaitCursor

        Try
            Dim lo_Mail As New clsApp.Utility.Mail.Employee
            Dim ldt_Employee As New DataTable
            Dim ll_empID As Long
            Dim ls_empMail As String
            Dim ls_empName As String
            Dim ls_sql As String
            Dim ls_MailBody As String
            Dim ls_MailSubject As String

            ll_empID = cboEmpAssignedTo.SelectedValue
            ls_sql = " SELECT empName, empEmail" & _
                        " FROM EMPLOYEE" & _
                        " WHERE empID= " & ll_empID
            ldt_Employee = clsDataStore.Access.FillStatement(ls_sql)

            ' Null columns become empty strings, so the single check below covers both null and
            ' blank addresses.
            If IsDBNull(ldt_Employee.Rows(0)("empName")) Then
                ls_empName = ""
            Else
                ls_empName = ldt_Employee.Rows(0)("empName")
            End If

            If IsDBNull(ldt_Employee.Rows(0)("empEmail")) Then
                ls_empMail = ""
            Else
                ls_empMail = ldt_Employee.Rows(0)("empEmail")
            End If

            ' Employees without an email address are skipped silently.
            If Not (ls_empMail = "") Then
                ' For example, with wl_enqID = 125 the subject reads "QuotationTracker : New Lead
                ' Number 125".
                ls_MailSubject = "QuotationTracker : New Lead Number " & wl_enqID
                ls_MailBody = "Hi " & ls_empName & "," & _
                                vbCrLf & vbCrLf & "You have got new Lead." & vbCrLf & _
                                    "Lead Number : " & wl_enqID & vbCrLf & _
                                    "Name : " & txtName.Text & vbCrLf & vbCrLf & _
                                    "Login to QuotationTracker for more details" & vbCrLf & vbCrLf & _
                                    "QuotationTracker" & vbCrLf & vbCrLf & _
                                    ws_CP_MailSignature_Employee

                lo_Mail.SendMail(ls_empMail, ls_MailSubject, ls_MailBody)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Follows the same lookup pattern as the mail method, but reads the mobile number and sends
    ''' through the form-level wo_SMSEmployee sender. Nothing is sent when the number is null or
    ''' blank.
    ''' </summary>
    Private Sub wp_Notify_EmployeeSMS()
        Cursor = Cursors.WaitCursor

        Try
            Dim ldt_Employee As New DataTable
            Dim ll_empID As Long
            Dim ls_empMobileNo As String
            Dim ls_sql As String
            Dim ls_MsgBody As String

            ll_empID = cboEmpAssignedTo.SelectedValue
            ls_sql = " SELECT empMobileNo" & _
                        " FROM EMPLOYEE" & _
                        " WHERE empID= " & ll_empID
            ldt_Employee = clsDataStore.Access.FillStatement(ls_sql)

            If IsDBNull(ldt_Employee.Rows(0)("empMobileNo")) Then
                ls_empMobileNo = ""
            Else
                ls_empMobileNo = ldt_Employee.Rows(0)("empMobileNo")
            End If

            If Not (ls_empMobileNo = "") Then
                ls_MsgBody = "New Lead for you." & vbCrLf & _
                             "Lead No.: " & wl_enqID & vbCrLf & _
                             "Name: " & txtName.Text & vbCrLf & vbCrLf & _
                             "Login to QuotationTracker for more details." & vbCrLf & vbCrLf & _
                             "QuotationTracker" & vbCrLf & vbCrLf & _
                             ws_CP_SMSSignature_Employee

                wo_SMSEmployee.SendSMS(ls_empMobileNo, ls_MsgBody)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Cursor = Cursors.Arrow
    End Sub

#End Region

#Region " ITransaction "

    ''' <summary>
    ''' Returns the form to a blank new-lead state. Zeroing wl_enqID and wl_cusID makes later saves
    ''' treat the data as a new lead and a new customer.
    ''' </summary>
    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            wl_enqID = 0
            wl_cusID = 0

            ' A DateTimePicker rejects a Value later than MaxDate. So when MaxDate is already in
            ' the past, it is moved to the license expiry date and Value is left alone; otherwise
            ' Value is set to today.
            If dtpEnqDate.MaxDate < Today Then
                dtpEnqDate.MaxDate = og_License.ExpiryDate
            Else
                dtpEnqDate.Value = Today
            End If

            dtpEnqTime.ResetText()
            txtContactPerson.Text = ""
            txtAddress.Text = ""
            txtTelNo.Text = ""
            txtMobileNo.Text = ""
            txtEmailId.Text = ""
            txtWebsite.Text = ""
            txtReferredBy.Text = ""
            txtRemarks.Text = ""
            txtName.Text = ""
            picCustomer.Visible = False
            picCustomer.Tag = ""
            txtAmount.Text = ""
            txtAttendedBy.Text = ""
            txtStatus.Text = ""
            txtTotalAmount.Text = ""
            txtName.Focus()

            ' The Items.Count guard skips combos that have not been filled yet.
            If cboEnqType.Items.Count > 0 Then cboEnqType.SelectedIndex = -1

            dtpClosureDate.Value = Today
            ' Unchecking leaves the closure date shown as unset while its value defaults to today.
            dtpClosureDate.Checked = False

            ' Clearing the backing tables empties the grids bound to them without rebinding.
            dt_EnqProdDetail.Clear()
            odt_EnqAttachment.Clear()
            odt_EnqFTP.Clear()
            odt_EnqLink.Clear()
            wodt_LeadContactDetail.Clear()

            If cboCustType.Items.Count > 0 Then cboCustType.SelectedIndex = -1
            If cboSource.Items.Count > 0 Then cboSource.SelectedIndex = -1
            If cboPriority.Items.Count > 0 Then cboPriority.SelectedIndex = -1
            If cboRegion.Items.Count > 0 Then cboRegion.SelectedIndex = -1
            If cboEnqStage.Items.Count > 0 Then cboEnqStage.SelectedIndex = -1

            ' Setting an empty string removes any error icon left from an earlier validation.
            ErrNewEnquiry.SetError(txtName, "")
            ErrNewEnquiry.SetError(txtEmailId, "")
            ErrNewEnquiry.SetError(cboCustType, "")
            ErrNewEnquiry.SetError(cboRegion, "")
            ErrNewEnquiry.SetError(grdFTP, "")
            ErrNewEnquiry.SetError(grdLeadContact, "")
            ErrNewEnquiry.SetError(grdProductDetail, "")
            ErrNewEnquiry.SetError(grdNewEnquiry, "")
            ErrNewEnquiry.SetError(cboEmpAssignedTo, "")
            ErrNewEnquiry.SetError(grdAttachment, "")
            ErrNewEnquiry.SetError(cboTeam, "")

            ' When the form is opened from the team screen and wl_Title_empID is 0, the assignee
            ' combo is unlocked. In every other case its enabled state is left as it was.
            If CallingFrm = "Team" Then
                If wl_Title_empID = 0 Then
                    cboEmpAssignedTo.Enabled = True
                End If
            End If

            ' The selection is cleared only when the combo is enabled, so an assignee fixed by the
            ' caller stays selected.
            If cboEmpAssignedTo.Enabled Then cboEmpAssignedTo.SelectedIndex = -1

            'Reload combo
            If wb_Reload_Region Then
                ' Each set flag triggers its own wp_Fill_Load call, so with two flags set,
                ' wp_Fill_Load runs twice. Resetting each flag stops the next clear from reloading
                ' again.
                wp_Fill_Load()
                wb_Reload_Region = False
            End If

            If wb_Reload_Type Then
                wp_Fill_Load()
                wb_Reload_Type = False
            End If

            If wb_Reload_Source Then
                wp_Fill_Load()
                wb_Reload_Source = False
            End If

            If wb_Reload_Priority Then
                wp_Fill_Load()
                wb_Reload_Priority = False
            End If

            ' The employee combo is reloaded only outside the Pro edition, and the team combo only
            ' in Pro.
            If Not lg_Edition = eEdition.Pro Then
                If wb_Reload_AssignEmp Then
                    wp_Fill_Combo_Employee()
                    wb_Reload_AssignEmp = False
                End If
            End If

            If wb_Reload_Stage Then
                wp_Fill_Load()
                wb_Reload_Stage = False
            End If

            If wb_Reload_EnquiryType Then
                wp_Fill_Load()
                wb_Reload_EnquiryType = False
            End If

            If lg_Edition = eEdition.Pro Then
                If wb_Reload_Team Then
                    wp_Fill_Combo_Team()
                    wb_Reload_Team = False
                End If
            End If

            ' Rights are re-applied after the reset, because the steps above may have enabled
            ' controls.
            wp_CheckRightsOnLoad()

            chkCusMail.CheckState = CheckState.Unchecked
            chkCusSMS.CheckState = CheckState.Unchecked
            chkEmpMail.CheckState = CheckState.Unchecked
            chkEmpSMS.CheckState = CheckState.Unchecked

            ' In the Pro edition the totals are recounted and the closure indicators are hidden
            ' for the new lead.
            If lg_Edition = eEdition.Pro Then
                wp_TotalCount()

                pbClosure.Visible = False
                lblClosureStatus.Visible = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the current lead (wl_enqID) from the database and from the grid's table, then
    ''' removes its files and starts a new lead.
    ''' </summary>
    Private Sub wp_Delete() Implements ITransaction.wp_Delete
        Dim lo_Tran As New Transaction
        Dim lodr_Row As DataRow
        Dim ls_sql As String
        Dim lo_ExistingDR As DataRow
        Dim ll_index As Long

        Try
            ' All deletes run in one transaction; any failure reaches the outer catch, which rolls
            ' them back.
            lo_Tran.BeginTransaction()

            ' Child tables are emptied first and the Enquiry row last, so no child row is left
            ' pointing at a deleted lead.
            ls_sql = "DELETE FROM EnquiryProduct" & _
                     " WHERE enqID=" & wl_enqID

            lo_Tran.DeleteStatement(ls_sql)

            ls_sql = "DELETE FROM Followup" & _
                     " WHERE enqID=" & wl_enqID

            lo_Tran.DeleteStatement(ls_sql)

            ls_sql = "DELETE FROM EnquiryLink" & _
                     " WHERE enqID=" & wl_enqID

            lo_Tran.DeleteStatement(ls_sql)

            ls_sql = "DELETE FROM LeadContact" & _
                    " WHERE enqID=" & wl_enqID

            lo_Tran.DeleteStatement(ls_sql)

            ' The attachment tables are touched only when their feature is enabled, matching the
            ' file cleanup after the commit.
            If wb_EnableAttachment Then
                ls_sql = "DELETE FROM EnquiryAttachment" & _
                            " WHERE enqID=" & wl_enqID

                lo_Tran.DeleteStatement(ls_sql)
            End If

            If wb_EnableAttachment_S Then
                ls_sql = "DELETE FROM EnquiryFTP" & _
                            " WHERE enqID=" & wl_enqID

                lo_Tran.DeleteStatement(ls_sql)
            End If


            ls_sql = "DELETE FROM OrderProduct" & _
                        " WHERE enqID=" & wl_enqID

            lo_Tran.DeleteStatement(ls_sql)

            ls_sql = "DELETE FROM Enquiry" & _
                     " WHERE enqID = " & wl_enqID

            lo_Tran.DeleteStatement(ls_sql)

            ls_sql = Nothing

            'Delete the corresponding rows from odt_enquiry. Enquiry is the detail record
            'of all enquiries
            odt_enquiry.PrimaryKey = New DataColumn() {odt_enquiry.Columns("enqID")}
            ' Rows.Find needs the primary key set just above. If the lead is not in the table,
            ' Find returns Nothing, IndexOf gives -1, and no row is deleted.
            lo_ExistingDR = odt_enquiry.Rows.Find(wl_enqID)
            ll_index = odt_enquiry.Rows.IndexOf(lo_ExistingDR)

            If ll_index = -1 Then
            Else
                lo_ExistingDR.Delete()
            End If

            ' Sorting by enqID descending puts the newest leads first when the grid is rebound.
            odt_enquiry.DefaultView.Sort = "enqID Desc"
            grdNewEnquiry.DataSource = odt_enquiry

            lo_Tran.CommitTransaction()

            ' File removal runs only after the commit and has its own catch, so a file error
            ' neither rolls back the database deletes nor stops the confirmation and wp_New call.
            Try
                If wb_EnableAttachment Then
                    'Delete attachment
                    For Each lodr_Row In odt_EnqAttachment.Rows
                        ' File names come from odt_EnqAttachment, the rows loaded for this lead.
                        ' Note the argument order: module, ID, then file name.
                        wo_cpAttachment.DeleteFile(clsControlPanel.Attachment.eAttachmentModule.Lead, wl_enqID, lodr_Row("eaFileName"))
                    Next

                    ' Thumbs.db is an Explorer thumbnail cache that can sit in the folder without
                    ' being listed in the attachment table, so it is deleted explicitly before the
                    ' folder.
                    wo_cpAttachment.DeleteFile(clsControlPanel.Attachment.eAttachmentModule.Lead, wl_enqID, "Thumbs.db")
                    wo_cpAttachment.DeleteFolder(clsControlPanel.Attachment.eAttachmentModule.Lead, wl_enqID)
                End If

                If wb_EnableAttachment_S Then
                    'Delete attachment
                    For Each lodr_Row In odt_EnqFTP.Rows
                        ' The server-side helper takes the file name first, then the module and
                        ' ID, which is the reverse of the local attachment helper above.
                        wo_cpAttachmentS.DeleteFile(lodr_Row("efFileName"), clsControlPanel.AttachmentS.eAttachmentModule.Lead, wl_enqID)
                    Next

                    wo_cpAttachmentS.DeleteFile("Thumbs.db", clsControlPanel.AttachmentS.eAttachmentModule.Lead, wl_enqID)
                    wo_cpAttachmentS.DeleteFolder(clsControlPanel.AttachmentS.eAttachmentModule.Lead, wl_enqID)
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            End Try

            MsgBox("Lead Deleted.", MsgBoxStyle.Information, "QuotationTracker")

            wp_New(0)

        Catch ex As Exception
            ' The rollback undoes every delete issued so far when any statement or the commit
            ' fails.
            lo_Tran.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region

End Class
