Option Explicit On

Imports SpinsoKey.FunctionLibrary
Imports SpinsoKey.Dialogs
imports excel =   Microsoft.Office.Interop.Excel  
Imports System.Math
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
imports clsDataStore.XL

Partial Public Class frmNewEnquiry
    Inherits System.Windows.Forms.Form

    Implements ITransaction

    ''' <summary>
    ''' Builds one new enquiry from the form controls and writes it to the database with its child
    ''' rows: products, attachments, links, FTP files and contacts. It then adds a summary row to
    ''' the grid's table, commits, and sends notifications. All inserts share one transaction, so an
    ''' exception before the commit rolls back every row written so far. Notifications run only
    ''' after a successful commit.
    ''' </summary>
    Private Sub wp_Add() Implements ITransaction.wp_Add
        Me.Cursor = Cursors.WaitCursor

        ' Every INSERT below goes through this single transaction object, so a failure in any
        ' child insert also undoes the parent Enquiry row.
        Dim lo_Tran As New clsDataStore.Access.Transaction

        Try
            lo_Tran.BeginTransaction()

            ' Only the date part is kept, written as text with slashes. The closure date and the
            ' child-row dates use dashes instead.
            Dim ls_enqDate As String = Format(dtpEnqDate.Value.Date, "yyyy/MM/dd")

            ' The picker value is turned into a short time string and then converted back to a
            ' DateTime. Only hours and minutes survive, so 14:35:52 ends up as 14:35.
            Dim ldt_enqTime As DateTime = FormatDateTime(dtpEnqTime.Value.ToShortTimeString, vbShortTime)

            Dim ls_ClosureDate As String

            Dim ll_enqSource As Long
            ' An unselected combo returns Nothing. It is stored as 0 so the INSERT always gets a
            ' number here instead of an empty token; the other combos below follow the same
            ' pattern.
            If IsNothing(cboSource.SelectedValue) Then
                ll_enqSource = 0
            Else
                ll_enqSource = cboSource.SelectedValue
            End If

            Dim ll_enqPriorityID As Long
            If IsNothing(cboPriority.SelectedValue) Then
                ll_enqPriorityID = 0
            Else
                ll_enqPriorityID = cboPriority.SelectedValue
            End If

            Dim ls_enqRefferredBy As String
            If txtReferredBy.Text = "" Then
                ls_enqRefferredBy = ""
            Else
                ' Single quotes are doubled so the text can sit inside a quoted SQL literal, so
                ' O'Brien becomes O''Brien. Trim runs after the check against "", so
                ' whitespace-only input is also stored as an empty string.
                ls_enqRefferredBy = Trim(txtReferredBy.Text.Replace("'", "''"))
            End If

            Dim ls_enqRemarks As String
            If txtRemarks.Text = "" Then
                ls_enqRemarks = ""
            Else
                ls_enqRemarks = Trim(txtRemarks.Text.Replace("'", "''"))
            End If

            Dim ls_enqName As String
            If txtName.Text = "" Then
                ls_enqName = ""
            Else
                ls_enqName = Trim(txtName.Text.Replace("'", "''"))
            End If

            Dim ls_enqContactPerson As String
            If txtContactPerson.Text = "" Then
                ls_enqContactPerson = ""
            Else
                ls_enqContactPerson = Trim(txtContactPerson.Text.Replace("'", "''"))
            End If

            Dim ls_enqAddress As String
            If txtAddress.Text = "" Then
                ls_enqAddress = ""
            Else
                ls_enqAddress = Trim(txtAddress.Text.Replace("'", "''"))
            End If

            Dim ls_enqTelephone As String
            If txtTelNo.Text = "" Then
                ls_enqTelephone = ""
            Else
                ls_enqTelephone = Trim(txtTelNo.Text.Replace("'", "''"))
            End If

            Dim ls_enqMobile As String
            If txtMobileNo.Text = "" Then
                ls_enqMobile = ""
            Else
                ls_enqMobile = Trim(txtMobileNo.Text.Replace("'", "''"))
            End If

            Dim ls_enqEmail As String
            If txtEmailId.Text = "" Then
                ls_enqEmail = ""
            Else
                ls_enqEmail = Trim(txtEmailId.Text.Replace("'", "''"))
            End If

            Dim ls_enqWebsite As String
            If txtWebsite.Text = "" Then
                ls_enqWebsite = ""
            Else
                ls_enqWebsite = Trim(txtWebsite.Text.Replace("'", "''"))
            End If

            ' The text is converted to Double implicitly. Non-numeric text throws here, which
            ' jumps to the Catch before any insert has run.
            Dim lo_enqAmount As Double
            If txtAmount.Text = "" Then
                lo_enqAmount = 0
            Else
                lo_enqAmount = txtAmount.Text
            End If
            Dim ll_enqCustType As Long
            If IsNothing(cboCustType.SelectedValue) Then
                ll_enqCustType = 0
            Else
                ll_enqCustType = cboCustType.SelectedValue
            End If
            Dim ll_enqRegionID As Long
            If IsNothing(cboRegion.SelectedValue) Then
                ll_enqRegionID = 0
            Else
                ll_enqRegionID = cboRegion.SelectedValue
            End If

            Dim ls_enqAttendedBy As String
            If txtAttendedBy.Text = "" Then
                ls_enqAttendedBy = ""
            Else
                ' Unlike the other text fields, this value is escaped but not trimmed, so any
                ' surrounding spaces are stored.
                ls_enqAttendedBy = txtAttendedBy.Text.Replace("'", "''")
            End If

            Dim ll_empID As Long
            Dim ls_empName As String
            ' Both Nothing and a selected value of 0 mean no assignee, and both give an ID of 0
            ' with an empty name. The display text is taken as the name only when a real ID is
            ' selected.
            If IsNothing(cboEmpAssignedTo.SelectedValue) Then
                ll_empID = 0
                ls_empName = ""
            Else
                If cboEmpAssignedTo.SelectedValue = 0 Then
                    ll_empID = 0
                    ls_empName = ""
                Else
                    ll_empID = cboEmpAssignedTo.SelectedValue
                    ls_empName = cboEmpAssignedTo.Text
                End If
            End If

            Dim ll_enqStageID As Long
            If IsNothing(cboEnqStage.SelectedValue) Then
                ll_enqStageID = 0
            Else
                ll_enqStageID = cboEnqStage.SelectedValue
            End If

            Dim ll_enqTypeID As Long
            If IsNothing(cboEnqType.SelectedValue) Then
                ll_enqTypeID = 0
            Else
                ll_enqTypeID = cboEnqType.SelectedValue
            End If

            ' An unchecked picker puts the bare word NULL into the SQL. A checked one becomes a
            ' quoted literal in the form 'yyyy-MM-dd', which is why the quotes are part of this
            ' string and not the INSERT text.
            If dtpClosureDate.Checked = False Then
                ls_ClosureDate = "NULL"
            Else
                ls_ClosureDate = "'" & Format(dtpClosureDate.Value.Date, "yyyy-MM-dd") & "'"
            End If

            If IsNothing(cboCustType.SelectedValue) Then
                ll_enqCustType = 0
            Else
                ll_enqCustType = cboCustType.SelectedValue
            End If

            Dim ll_enqTeamID As Long
            Dim ls_enqteam As String
            ' A team is recorded only in the Professional edition. Every other edition writes tID
            ' 0 and leaves the grid's team name blank.
            If lg_Edition = eEdition.Proffessional Then
                If IsNothing(cboTeam.SelectedValue) Then
                    ll_enqTeamID = 0
                    ls_enqteam = ""
                Else
                    ll_enqTeamID = cboTeam.SelectedValue
                    ls_enqteam = cboTeam.Text
                End If
            Else
                ll_enqTeamID = 0
                ls_enqteam = ""
            End If

            ' InsertStatement's return value is stored in the form field wl_enqID as the new
            ' enquiry's ID. Every child insert, the grid row and the notification texts use that
            ' field, so this insert must run first. Text columns are wrapped in quotes; numeric
            ' ones and ls_ClosureDate are inserted as they are.
            wl_enqID = lo_Tran.InsertStatement("INSERT INTO Enquiry(enqDate,enqTime,CusId,enqSource_usrcID," & _
                                               "enqPriority_usrcID,enqRefferredBy,enqRemarks,enqname,enqcontactperson," & _
                                               "enqaddress,enqtelephone,enqMoblie,enqemail,enqwebsite,enqamount,enqCustType_usrcID," & _
                                               "enqRegion_usrcID, enqAttendedBy,empID,enqStage_usrcID,enqType_usrcID,enqClosureDate," & _
                                               "tID) values('" & ls_enqDate & "','" & FormatDateTime(ldt_enqTime, vbShortTime) & _
                                               "'," & wl_cusID & "," & ll_enqSource & _
                                               "," & ll_enqPriorityID & ",'" & ls_enqRefferredBy & "','" & ls_enqRemarks & _
                                               "','" & ls_enqName & "','" & ls_enqContactPerson & "','" & ls_enqAddress & _
                                               "','" & ls_enqTelephone & "','" & ls_enqMobile & "','" & ls_enqEmail & "','" & ls_enqWebsite _
                                               & "'," & lo_enqAmount & "," & ll_enqCustType & "," & _
                                               ll_enqRegionID & ",'" & ls_enqAttendedBy & "'," & ll_empID & "," & ll_enqStageID & "," & ll_enqTypeID & "," _
                                               & ls_ClosureDate & "," & ll_enqTeamID & ")")
            ' Rows flagged IsDeleted are skipped, so only the products still active on the form
            ' are saved against the new enquiry.
            For Each ldr_ProductDetail As DataRow In dt_EnqProdDetail.Rows
                If ldr_ProductDetail.Item("IsDeleted") = False Then
                    lo_Tran.InsertStatement("INSERT INTO EnquiryProduct(enqID,ProdID,bndID,epModel,epQuantity,epRate,epAmount,epDescription) " & _
                                            " VALUES(" & wl_enqID & "," & ldr_ProductDetail.Item("ProdID") & "," & ldr_ProductDetail.Item("bndID") & "," & _
                                            " '" & ldr_ProductDetail.Item("epModel").ToString.Replace("'", "''") & "'," & _
                                            ldr_ProductDetail.Item("Qty") & "," & _
                                            ldr_ProductDetail.Item("Rate") & " ," & _
                                            ldr_ProductDetail.Item("Amount") & ", '" & ldr_ProductDetail.Item("epDescription").ToString.Replace("'", "''") & "')")
                End If
            Next

            ' For each kept attachment, the name and source path are copied into form fields and
            ' the metadata row is inserted. The file is then passed to wo_cpAttachment under the
            ' Lead module, keyed by the new ID. The Catch below only rolls back the database
            ' transaction; it does nothing to reverse AddFile calls already made.
            For Each ldr_Attachment As DataRow In odt_EnqAttachment.Rows
                If ldr_Attachment.Item("IsDeleted") = False Then
                    Me.ws_FileName = ldr_Attachment.Item("eaFileName")
                    Me.ws_FileFrom = ldr_Attachment.Item("eaFilePath")
                    Dim ls_Insert As String = "INSERT INTO EnquiryAttachment(enqID,eaFileName,eaDate,eaType_usrcID,eaRemarks, " & _
                                              "eaFileSize) " & _
                                              " VALUES(" & wl_enqID & ",'" & ldr_Attachment.Item("eaFileName").ToString.Replace("'", "''") & "'," & _
                                              "'" & Format(ldr_Attachment.Item("eaDate"), "yyyy-MM-dd") & "'," & _
                                              ldr_Attachment.Item("eaType_usrcID") & "," & _
                                              "'" & ldr_Attachment.Item("eaRemarks").ToString.Replace("'", "''") & "', " & _
                                              ldr_Attachment.Item("eaFileSize") & ") "
                    lo_Tran.InsertStatement(ls_Insert)

                    wo_cpAttachment.AddFile(Me.ws_FileFrom, clsControlPanel.Attachment.eAttachmentModule.Lead, wl_enqID)
                End If
            Next

            ' Links save their path as a column value. Unlike attachments and FTP rows, no file is
            ' handed to a store.
            For Each ldr_Link As DataRow In odt_EnqLink.Rows
                If ldr_Link.Item("IsDeleted") = False Then
                    Dim ls_Insert As String = "INSERT INTO EnquiryLink(enqID,elFileName,elDate,elType_usrcID, " & _
                                              "elRemarks,elFilePath) VALUES(" & wl_enqID & ",'" & _
                                              ldr_Link.Item("elFileName").ToString.Replace("'", "''") & "'," & _
                                              "'" & Format(ldr_Link.Item("elDate"), "yyyy-MM-dd") & "'," & _
                                              ldr_Link.Item("elType_usrcID") & "," & _
                                              "'" & ldr_Link.Item("elRemarks").ToString.Replace("'", "''") & "','" & _
                                              ldr_Link.Item("elFilePath").ToString.Replace("'", "''") & "')"
                    lo_Tran.InsertStatement(ls_Insert)
                End If
            Next


            ' The same flow as attachments, except the file path comes from the efFilepath column
            ' and the file goes to the separate wo_cpAttachmentS store.
            For Each ldr_FTP As DataRow In odt_EnqFTP.Rows
                If ldr_FTP.Item("IsDeleted") = False Then
                    Dim ls_FileName As String = ldr_FTP.Item("efFileName")
                    Dim ls_Insert As String = "INSERT INTO EnquiryFTP(enqID,efFileName,efDate,efType_usrcID,efRemarks,efFilesize) " & _
                                              "VALUES(" & wl_enqID & ",'" & ldr_FTP.Item("efFileName").ToString.Replace("'", "''") & "'," & _
                                              "'" & Format(ldr_FTP.Item("efDate"), "yyyy-MM-dd") & "'," & _
                                              ldr_FTP.Item("efType_usrcID") & "," & _
                                              "'" & ldr_FTP.Item("efRemarks").ToString.Replace("'", "''") & "', " & _
                                              ldr_FTP.Item("efFileSize") & ")"

                    lo_Tran.InsertStatement(ls_Insert)
                    wo_cpAttachmentS.AddFile(ldr_FTP.Item("efFilepath"), clsControlPanel.AttachmentS.eAttachmentModule.Lead, wl_enqID)
                End If
            Next

            Dim wl_contactID As Long
            ' Each contact's fields are read, escaped and trimmed before the IsDeleted check, so
            ' this runs for deleted rows too. A DBNull in any of these columns fails the String
            ' conversion and rolls back the whole add.
            For Each wdr_LeadContact As DataRow In wodt_LeadContactDetail.Rows
                Dim ws_lConName As String = wdr_LeadContact.Item("lConName")
                ws_lConName = Trim(ws_lConName.Replace("'", "''"))

                Dim ws_lConDesignation As String = wdr_LeadContact.Item("lConDesignation")
                ws_lConDesignation = Trim(ws_lConDesignation.Replace("'", "''"))

                Dim ws_lConMobile As String = wdr_LeadContact.Item("lConMobile")
                ws_lConMobile = Trim(ws_lConMobile.Replace("'", "''"))

                Dim ws_lConTelephone As String = wdr_LeadContact.Item("lConTelephone")
                ws_lConTelephone = Trim(ws_lConTelephone.Replace("'", "''"))

                Dim ws_lConEmailID As String = wdr_LeadContact.Item("lConEmailID")
                ws_lConEmailID = Trim(ws_lConEmailID.Replace("'", "''"))

                Dim ws_lConAddress As String = wdr_LeadContact.Item("lConAddress")
                ws_lConAddress = Trim(ws_lConAddress.Replace("'", "''"))

                If wdr_LeadContact.Item("IsDeleted") = False Then
                    Dim ws_Insert As String = " INSERT INTO LeadContact(enqID,lConName,lConDesignation,lConMobile,lConTelephone, " & _
                                            "lConEmailID,lConAddress) VALUES(" & wl_enqID & ",'" & _
                                            ws_lConName & "','" & ws_lConDesignation & "','" & ws_lConMobile & "', '" & _
                                            ws_lConTelephone & "','" & ws_lConEmailID & "','" & ws_lConAddress & "')"
                    ' The value is overwritten for each contact inserted, so after the loop it
                    ' holds only the ID from the last kept contact.
                    wl_contactID = lo_Tran.InsertStatement(ws_Insert)
                End If
            Next

            ' A summary row for the grid is added to the in-memory table before the commit. If the
            ' commit throws, the row is already in odt_enquiry even though the database work is
            ' rolled back.
            Dim dr_enquiry As DataRow
            dr_enquiry = odt_enquiry.NewRow
            dr_enquiry.Item("enqID") = wl_enqID
            dr_enquiry.Item("enqDate") = ls_enqDate
            ' The name of the time column depends on edition and license. It is Column1 for the
            ' Professional or IndusSales edition or an owner license, and Expr1002 otherwise. The
            ' table must already have the chosen column, or Item throws and the add rolls back.
            If (lg_Edition = eEdition.Proffessional) Or (lg_Edition = eEdition.IndusSales) Or (lg_LicenseType = eLicenseType.Owner) Then
                dr_enquiry.Item("Column1") = FormatDateTime(ldt_enqTime, vbShortTime)
            Else
                dr_enquiry.Item("Expr1002") = FormatDateTime(ldt_enqTime, vbShortTime)
            End If

            dr_enquiry.Item("CusId") = wl_cusID
            dr_enquiry.Item("enqname") = ls_enqName
            dr_enquiry.Item("enqcontactperson") = ls_enqContactPerson
            dr_enquiry.Item("enqaddress") = ls_enqAddress
            dr_enquiry.Item("enqMoblie") = ls_enqMobile
            dr_enquiry.Item("enqemail") = ls_enqEmail
            dr_enquiry.Item("enqAmount") = lo_enqAmount
            dr_enquiry.Item("empName") = ls_empName
            ' With no team, the name is set to "" so the grid cell shows blank. With a team, the
            ' name is the combo text captured earlier.
            If ll_enqTeamID = 0 Then
                dr_enquiry.Item("tname") = ""
            Else
                dr_enquiry.Item("tname") = ls_enqteam
            End If

            odt_enquiry.Rows.Add(dr_enquiry)
            ' The sort is set on the default view by descending enqID. The table is then rebound
            ' so the grid shows the added row in that order.
            odt_enquiry.DefaultView.Sort = "enqID Desc"
            Me.grdNewEnquiry.DataSource = odt_enquiry
            ' The commit comes before the notifications, so a failed SMS or mail cannot undo the
            ' saved enquiry. Each notifier also catches its own exceptions.
            lo_Tran.CommitTransaction()
            wp_Notify_Employee()
            wp_Notify_Customer()
            MsgBox("New Lead no. " & Me.wl_enqID & " is generated.", MsgBoxStyle.Information, "QuotationTracker")
        Catch ex As Exception
            ' Rolls back every insert made through lo_Tran. wl_enqID keeps whatever value it was
            ' given before the failure.
            lo_Tran.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        ' This runs after both success and failure, because the Catch shows its message and falls
        ' through.
        Me.Cursor = Cursors.Arrow

    End Sub


    ''' <summary>
    ''' Customer notices are sent only in the Professional edition, and only for the channels whose
    ''' boxes are ticked. Its own Try block shows any error without reaching wp_Add's Catch, which
    ''' could no longer roll back anyway.
    ''' </summary>
    Private Sub wp_Notify_Customer()
        Me.Cursor = Cursors.WaitCursor
        Try
            If lg_Edition = eEdition.Proffessional Then
                If Me.chkCusSMS.Checked Then
                    wp_Notify_CustomerSMS()
                End If
                If Me.chkCusMail.Checked Then
                    wp_Notify_CustomerMail()
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_Notify_CustomerSMS()
        Me.Cursor = Cursors.WaitCursor
        Try
            'this is to notify customer
            Dim ws_SMSTo As String = Me.txtMobileNo.Text
            ' A blank mobile number skips sending; Exit Try still lets the cursor reset after End
            ' Try. Otherwise the number is used exactly as typed, untrimmed.
            If ws_SMSTo = "" Then
                Exit Try
            End If


            ' The text includes wl_enqID, so this must run after wp_Add has set the new ID. The
            ' closing line comes from ws_CP_SMSSignature_Customer.
            Dim ws_Message As String = "Thanks for your interest in our products & services." & vbNewLine & vbNewLine & _
                                    "Your Reference No. is " & Me.wl_enqID & "." & vbNewLine & vbNewLine & _
                                    "We will attend you shortly." & vbNewLine & Me.ws_CP_SMSSignature_Customer

            Dim lo_SMS As New clsApp.Utility.SMS.Customer
            lo_SMS.SendSMS(ws_SMSTo, ws_Message)
            ' The local reference is released once the single send has returned.
            lo_SMS = Nothing


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_Notify_CustomerMail()
        Me.Cursor = Cursors.WaitCursor
        Try
            'this is to notify customer
            Dim ws_MailTo As String = Me.txtEmailId.Text
            ' A blank address skips sending, in the same way as the SMS path.
            If ws_MailTo = "" Then
                Exit Try
            End If


            Dim ws_MailSubject As String = "Your Reference No. " & Me.wl_enqID & " is Registered."
            ' The greeting uses the raw name box text, not the escaped copy built for SQL, so an
            ' apostrophe appears once. Example: a name of O'Brien gives "Dear O'Brien,".
            Dim ws_MailBody As String = "Dear " & Me.txtName.Text & "," & vbNewLine & vbNewLine & _
                                        "Thanks for your interest in our products & services." & vbNewLine & vbNewLine & _
                                        "Your Reference No. is " & Me.wl_enqID & "." & vbNewLine & vbNewLine & _
                                        "We will attend you shortly." & vbNewLine & Me.ws_CP_MailSignature_Customer

            Dim lo_Mail As New clsApp.Utility.Mail.Customer
            ' Sends to the single address typed in the form, with the subject and body built
            ' above.
            lo_Mail.SendMail(ws_MailTo, ws_MailSubject, ws_MailBody, False, "")
            lo_Mail = Nothing


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Employee notices are skipped when no employee is assigned or when CallingFrm is "My".
    ''' Otherwise they follow the same edition and checkbox rules as the customer notices.
    ''' </summary>
    Private Sub wp_Notify_Employee()
        Me.Cursor = Cursors.WaitCursor
        Try

            ' SelectedValue is an Object. With no selection it is Nothing, which this comparison
            ' treats as 0, so both no selection and a 0 selection exit here.
            If Me.cboEmpAssignedTo.SelectedValue = 0 Then Exit Try
            ' This check runs only after an assignee has been confirmed, and either exit still
            ' resets the cursor below.
            If Me.CallingFrm = "My" Then Exit Try

            If lg_Edition = eEdition.Proffessional Then
                If Me.chkEmpSMS.Checked Then
                    wp_Notify_EmployeeSMS()
                End If
                If Me.chkEmpMail.Checked Then
                    wp_Notify_EmployeeMail()
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try


        Me.Cursor = Cursors.Arrow
    End Sub

End Class
