' Handles the enquiry form's side actions: loading signature texts from system settings, toggling
' and dragging a floating search panel, styling the enquiry number box, and opening the context
' menus of the attachment, file and contact grids. Most menu and mouse handlers set a wait cursor,
' call a form-level routine such as wp_AddAttachFile, wp_ViewFTPFile, wp_DeleteContacts or
' wp_TotalCount, and then restore the arrow cursor. Deletions here only set the IsDeleted column
' of the matching DataTable row, so the row stays in its table. Several paths branch on lg_Edition
' being 5, which adds team filtering, signature loading and total recounts. Every handler catches
' exceptions and reports them in a critical message box.
Imports GalbetiaKey
Imports Infragistics.Win.UltraWinTabControl
Imports Microsoft.Office.Interop
Imports QuotationTracker.clsDataStore

Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Color

Partial Public Class frmNewEnquiry
    Inherits System.Windows.Forms.Form


#Region "Windows Form Designer generated code "




#End Region

    ''' <summary>
    ''' Fills the four signature fields from column sscText5 of SystemSettingsChild, one row per
    ''' fixed sscID, but only when lg_Edition is 5; any other edition sets all four to empty
    ''' strings. A DBNull column also becomes an empty string. If a query throws, the fields after
    ''' it keep their previous values and the error is shown.
    ''' </summary>
    Private Sub wp_SetValues_CP()
        Try

            Dim vl_sql As String
            Dim vo_Result As Object
            If lg_Edition = 5 Then


                'Mail Signature - Employee 
                vl_sql = "Select " & "sscText5" & " FROM SystemSettingsChild WHERE sscID= " & 9
                ' GetSingleValue returns one value as Object, so it is checked for DBNull before
                ' CStr, which cannot convert DBNull.
                vo_Result = Access.GetSingleValue(vl_sql)
                If IsDBNull(vo_Result) Then
                    ws_CP_MailSignature_Employee = ""
                Else
                    ws_CP_MailSignature_Employee = CStr(vo_Result)
                End If

                vo_Result = Nothing

                'SMS Signature - Employee
                vl_sql = "Select " & "sscText5" & " FROM SystemSettingsChild WHERE sscID= " & 7
                vo_Result = Access.GetSingleValue(vl_sql)
                If IsDBNull(vo_Result) Then
                    ws_CP_SMSSignature_Employee = ""
                Else
                    ws_CP_SMSSignature_Employee = CStr(vo_Result)
                End If

                vo_Result = Nothing

                'Mail Signature - Customer 
                vl_sql = "Select " & "sscText5" & " FROM SystemSettingsChild WHERE sscID= " & 8
                vo_Result = Access.GetSingleValue(vl_sql)
                If IsDBNull(vo_Result) Then
                    ws_CP_MailSignature_Customer = ""
                Else
                    ws_CP_MailSignature_Customer = CStr(vo_Result)
                End If

                vo_Result = Nothing

                'SMS Signature - Customer
                vl_sql = "Select " & "sscText5" & " FROM SystemSettingsChild WHERE sscID= " & 6
                vo_Result = Access.GetSingleValue(vl_sql)
                If IsDBNull(vo_Result) Then
                    ws_CP_SMSSignature_Customer = ""
                Else
                    ws_CP_SMSSignature_Customer = CStr(vo_Result)
                End If

                vo_Result = Nothing

            Else

                ws_CP_MailSignature_Employee = ""
                ws_CP_SMSSignature_Employee = ""
                ws_CP_MailSignature_Customer = ""
                ws_CP_SMSSignature_Customer = ""

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
    End Sub


    ''' <summary>
    ''' Toggles the search panel. When shown, the panel is expanded and placed 600 pixels left of
    ''' the toolbar's right edge and 10 below its top, focus moves to txtSName and the date filter
    ''' group is hidden. For example, a toolbar with Right 1000 and Top 0 puts the panel at (400,
    ''' 10). When hidden, focus returns to txtName, and the date filter is not made visible again
    ''' here.
    ''' </summary>
    Private Sub wp_ShowSearch()
        Try
            If SearchBox.Visible = False Then
                SearchBox.Visible = True
                SearchBox.Expanded = True
                SearchBox.Location = New System.Drawing.Point(TlStrip.Right - 600, TlStrip.Top + 10)
                txtSName.Focus()
                Me.uegbDateFilter.Visible = False
            Else
                SearchBox.Visible = False
                txtName.Focus()
            End If

            ' Scrolling the form back to the top runs in both branches, so the toolbar-relative
            ' position is measured from an unscrolled form.
            Me.VerticalScroll.Value = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Stores the press point, in panel coordinates, that MouseMove uses as the drag anchor.
    ''' </summary>
    Private Sub SearchBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SearchBox.MouseDown
        Try
            If e.Button = MouseButtons.Left Then
                ll_mloc = e.Location
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub SearchBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SearchBox.MouseMove
        Try
            If e.Button = MouseButtons.Left Then
                ' Moving the panel by the pointer's offset from the anchor keeps the grabbed point
                ' under the pointer. For example, with anchor (20,5) and pointer at (25,9), the
                ' panel moves by (5,4). After the move the pointer is back at the anchor in panel
                ' coordinates, so the anchor never needs updating.
                SearchBox.Location += e.Location - ll_mloc
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnmnuPro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmnuPro.Click

        Try
            ' Opens the product menu at offset (10,15) from the button's top-left corner, the same
            ' offset the other menu buttons use.
            Me.ContextMenuProduct.Show(btnmnuPro, 10, 15)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub txtEnquiryNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEnquiryNo.TextChanged
        Me.Cursor = Cursors.WaitCursor
        Try

            ' Only the exact text "auto" gets the grey, regular Tahoma placeholder look. Any other
            ' text, including an empty box, gets the bold blue Bookman style. Each text change
            ' creates a new Font.
            If (Me.txtEnquiryNo.Text = "auto") Then
                Me.txtEnquiryNo.ForeColor = Color.DarkGray
                Me.txtEnquiryNo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular)

            Else
                Me.txtEnquiryNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(142, Byte), Integer))
                Me.txtEnquiryNo.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold)
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Keeps one employee form in ObjectForm.ObjFrmEmployee. The first click creates it as an MDI
    ''' child of BasCommon.ow_Main and shows it; later clicks only focus the existing instance.
    ''' </summary>
    Private Sub btnAddEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddEmployee.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(ObjectForm.ObjFrmEmployee) Then
                ObjectForm.ObjFrmEmployee = New frmEmployee()
                ObjectForm.ObjFrmEmployee.MdiParent = BasCommon.ow_Main
                ObjectForm.ObjFrmEmployee.Show()
            Else
                ObjectForm.ObjFrmEmployee.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnRefreshEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshEmployee.Click
        Me.Cursor = Cursors.Arrow

        Try

            Me.cboEmpAssignedTo.Focus()
            Dim ls_Calling As String


            ' For edition 5, a team must be chosen first: with none selected the error provider
            ' flags cboTeam and the employee list is left unchanged. With a team selected,
            ' CallingFrm chooses team-based or organization-based filtering, and any other
            ' CallingFrm value reloads nothing. Other editions reload the full employee list.
            If lg_Edition = 5 Then

                If Me.cboTeam.SelectedIndex = -1 Then
                    ErrNewEnquiry.SetError(Me.cboTeam, "Please select Team.")
                Else
                    ErrNewEnquiry.SetError(Me.cboTeam, "")

                    If cboTeam.Items.Count = 0 Then
                        wp_Fill_Combo_Employee()
                    Else
                        ls_Calling = Me.CallingFrm
                        If ls_Calling = "Team" Then
                            ' CLng on SelectedValue requires cboTeam to be bound to numeric team
                            ' IDs; any other value throws and the error is shown.
                            wp_Fill_Combo_Employee_By_TeamID_Team(CLng(Me.cboTeam.SelectedValue))

                        ElseIf ls_Calling = "Organization" Then
                            wp_Fill_Combo_Employee_By_TeamID_Org(CLng(Me.cboTeam.SelectedValue))

                        End If
                    End If
                End If
            Else
                wp_Fill_Combo_Employee()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiAttachmentAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiAttachmentAdd.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            ' wb_IsFTP tells the shared wp_AddAttachFile routine which list receives the file:
            ' False here for attachments, True in tsmiAddFile_Click.
            Me.wb_IsFTP = False
            wp_AddAttachFile()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiAttachmentDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiAttachmentDelete.Click
        Me.Cursor = Cursors.WaitCursor
        Dim vl_StaticID As Long

        Try

            ' Only an empty grid is rejected. Otherwise CurrentRow supplies AttStaticID, which
            ' must be the primary key of odt_EnqAttachment for Rows.Find to locate the row.
            If grdAttachment.RowCount = 0 Then
                MsgBox("Please select a record to delete", MsgBoxStyle.Exclamation, "QuotationTracker")
            Else
                vl_StaticID = CLng(grdAttachment.CurrentRow.Cells("AttStaticID").Value)
                ' Flags the row instead of removing it, so the row keeps its data with IsDeleted
                ' set to True.
                odt_EnqAttachment.Rows.Find(vl_StaticID)("IsDeleted") = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiAttachmentView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiAttachmentView.Click
        Me.Cursor = Cursors.WaitCursor

        Try

            wp_ViewAttFile()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnmnuEnqAttachment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmnuEnqAttachment.Click
        Me.cmsAttachment.Show(btnmnuEnqAttachment, 10, 15)
    End Sub

    ''' <summary>
    ''' A right-click opens the attachment menu at the click point in grid coordinates. The row
    ''' under the pointer is not selected here, so the menu actions work on whichever row is already
    ''' current.
    ''' </summary>
    Private Sub grdAttachment_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdAttachment.MouseDown
        Dim loc As New Point
        Me.Cursor = Cursors.WaitCursor
        Try
            If e.Button = MouseButtons.Right Then
                loc.X = e.X
                loc.Y = e.Y
                Me.cmsAttachment.Show(grdAttachment, loc)
                loc = New Point
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiAddFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiAddFile.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            ' True routes wp_AddAttachFile to the file list backed by odt_EnqFTP.
            Me.wb_IsFTP = True
            wp_AddAttachFile()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiViewFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiViewFile.Click
        Me.Cursor = Cursors.WaitCursor

        Try

            wp_ViewFTPFile()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiDeleteFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiDeleteFile.Click
        Me.Cursor = Cursors.WaitCursor
        Dim vl_StaticID As Long

        Try

            ' Follows the same pattern as attachment deletion but on odt_EnqFTP, keyed by
            ' efStaticID. The empty-grid case also sets an error icon on grdFTP, and this handler
            ' does not clear it.
            If grdFTP.RowCount = 0 Then
                MsgBox("Please select a File to delete", MsgBoxStyle.Exclamation, "QuotationTracker")
                ErrNewEnquiry.SetError(grdFTP, "Please select a File to delete")
            Else
                vl_StaticID = CLng(grdFTP.CurrentRow.Cells("efStaticID").Value)
                odt_EnqFTP.Rows.Find(vl_StaticID)("IsDeleted") = True

                ' For edition 5, wp_TotalCount runs after the flag is set, so the recount sees the
                ' deleted row's new IsDeleted value.
                If lg_Edition = 5 Then
                    wp_TotalCount()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' A right-click opens the file menu at the click point; as with attachments, the current row
    ''' does not change.
    ''' </summary>
    Private Sub grdFTP_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdFTP.MouseDown
        Dim loc As New Point
        Me.Cursor = Cursors.WaitCursor
        Try
            If e.Button = MouseButtons.Right Then
                loc.X = e.X
                loc.Y = e.Y
                Me.cmsFTP.Show(grdFTP, loc)
                loc = New Point
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnmnuCmsAttachS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmnuCmsAttachS.Click
        Me.cmsFTP.Show(btnmnuCmsAttachS, 10, 15)
    End Sub

    Private Sub btnmnuContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmnuContact.Click
        Me.cmsContact.Show(btnmnuContact, 10, 15)
    End Sub

    ''' <summary>
    ''' A right-click opens the contact menu at the click point. Edit and delete then act on the
    ''' grid's current row, not the row that was clicked.
    ''' </summary>
    Private Sub grdLeadContact_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdLeadContact.MouseDown
        Dim loc As New Point
        Me.Cursor = Cursors.WaitCursor
        Try
            If e.Button = MouseButtons.Right Then
                loc.X = e.X
                loc.Y = e.Y
                Me.cmsContact.Show(grdLeadContact, loc)
                loc = New Point
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiAddCon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiAddCon.Click
        Me.Cursor = Cursors.WaitCursor

        Try

            wp_AddContactDetails()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Opens frmContact modally with staticID 0 and the form's wodt_LeadContactDetail table. A
    ''' staticID of 0 is what separates this from wp_EditContactDetails, which passes an existing
    ''' row's ID. After the dialog closes, edition 5 recounts the totals. The Finally block disposes
    ''' the dialog even if ShowDialog throws.
    ''' </summary>
    Private Sub wp_AddContactDetails()

        Me.Cursor = Cursors.WaitCursor
        Dim ofrmLeadCon As New frmContact()
        Try

            ofrmLeadCon.staticID = 0
            ofrmLeadCon.Contact = wodt_LeadContactDetail
            ofrmLeadCon.ShowDialog()

            If lg_Edition = 5 Then
                wp_TotalCount()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally

            ofrmLeadCon.Dispose()
            ofrmLeadCon = Nothing

        End Try

        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Opens the same frmContact dialog as adding, but with the current grid row's static ID, after
    ''' first rejecting an empty grid with an error icon and a message. Unlike adding, it does not
    ''' call wp_TotalCount afterwards.
    ''' </summary>
    Private Sub wp_EditContactDetails()

        Me.Cursor = Cursors.WaitCursor

        Dim wl_LeadStaticID As Long
        Dim odr_LeadCon As DataRow
        Dim octFrmLeadCon As frmContact = Nothing
        Try

            If grdLeadContact.RowCount = 0 Then
                ErrNewEnquiry.SetError(Me.grdLeadContact, "No Contact Details found to Edit")
                MsgBox("Please Select a Contact Details To Edit", MsgBoxStyle.Exclamation, Nothing)
            Else
                ' Reads the static ID from column 0 of the current row, so the grid's first column
                ' must hold the contact's numeric ID.
                wl_LeadStaticID = CLng(grdLeadContact.Item(0, grdLeadContact.CurrentRow.Index).Value)

                octFrmLeadCon = New frmContact()
                octFrmLeadCon.staticID = wl_LeadStaticID
                octFrmLeadCon.Contact = wodt_LeadContactDetail
                octFrmLeadCon.ShowDialog()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            odr_LeadCon = Nothing

            ' The dialog is created only in the non-empty branch, so it may still be Nothing here
            ' and is checked before Dispose.
            If octFrmLeadCon IsNot Nothing Then
                octFrmLeadCon.Dispose()
            End If
            octFrmLeadCon = Nothing
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiEditCon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiEditCon.Click
        Me.Cursor = Cursors.WaitCursor

        Try

            wp_EditContactDetails()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiDeleteCon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiDeleteCon.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            wp_DeleteContacts()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Builds an SMS text describing the enquiry and hands it to the single frmSMS instance. When
    ''' Executive is True the recipient is the employee selected in cboEmpAssignedTo; otherwise it
    ''' is wl_Title_empID. An ID of 0 skips the database and uses "- UNASSIGNED -" with no mobile
    ''' number.
    ''' </summary>
    Private Sub wp_EmployeeSms(ByVal Executive As Boolean)
        Me.Cursor = Cursors.WaitCursor

        Try

            Dim wl_empId As Long
            Dim ws_EmpName As String = ""
            Dim ws_EmpMobile As String = ""
            Dim wl_EnqNo As Long
            Dim ws_Msg As String
            Dim vl_sql As String
            Dim odt_SendSms As New DataTable


            ' The enquiry number box must contain a number at this point. Text such as "auto"
            ' makes CLng throw, which ends in the message box before any SMS form opens.
            wl_EnqNo = CLng(Me.txtEnquiryNo.Text)


            If Executive = True Then
                wl_empId = CLng(cboEmpAssignedTo.SelectedValue)
            Else
                wl_empId = wl_Title_empID
            End If


            If wl_empId <> 0 Then
                vl_sql = "SELECT emp.empName , emp.empMobileNo FROM  Employee emp  WHERE emp.empID = " & wl_empId
                odt_SendSms = Access.FillStatement(vl_sql)
                ' Only the first returned row is read. A DBNull name or mobile number becomes an
                ' empty string.
                If IsDBNull(odt_SendSms.Rows(0)("empName")) Then
                    ws_EmpName = ""
                Else
                    ws_EmpName = CStr(odt_SendSms.Rows(0)("empName"))
                End If
                If IsDBNull(odt_SendSms.Rows(0)("empMobileNo")) Then
                    ws_EmpMobile = ""
                Else
                    ws_EmpMobile = CStr(odt_SendSms.Rows(0)("empMobileNo"))
                End If

            Else
                ws_EmpName = "- UNASSIGNED -"
                ws_EmpMobile = ""

            End If

            ' The message lines are LN with the enquiry number, the customer name, CP with the
            ' contact person, a blank line, the address, another blank line, then T, M and E for
            ' telephone, mobile and email. For example, enquiry 42 starts "LN: 42".
            ws_Msg = "LN: " & wl_EnqNo & vbNewLine & txtName.Text & vbNewLine _
                        & "CP: " & txtContactPerson.Text & vbNewLine + vbNewLine _
                        & txtAddress.Text & vbNewLine + vbNewLine _
                        & "T: " & txtTelNo.Text & vbNewLine & "M: " & txtMobileNo.Text & vbNewLine & "E: " & txtEmailId.Text


            ' An SMS form that already exists is only restored and focused, so the name, mobile
            ' and message built above are not passed to it.
            If IsNothing(ObjectForm.objfrmSMS) Then
                ObjectForm.objfrmSMS = New frmSMS()
                ObjectForm.objfrmSMS.SMSName = ws_EmpName
                ObjectForm.objfrmSMS.SMSMobile = ws_EmpMobile
                ObjectForm.objfrmSMS.SMSMessage = ws_Msg
                ObjectForm.objfrmSMS.p_CallingFrm = "Employee"
                ' An empty mobile number turns off sending through pCanSendSMS, but the dialog
                ' still opens so the message can be seen.
                If ws_EmpMobile = "" Then
                    ObjectForm.objfrmSMS.pCanSendSMS = False
                Else
                    ObjectForm.objfrmSMS.pCanSendSMS = True
                End If
                ObjectForm.objfrmSMS.ShowDialog()

            Else
                ObjectForm.objfrmSMS.WindowState = FormWindowState.Normal
                ObjectForm.objfrmSMS.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub


End Class
