Imports clsDataStore.Utility
Imports clsDataStore.UserInterface
Imports QuotationTracker.clsDataStore.Access
Imports excel = Microsoft.Office.Interop.Excel
Imports QuotationTracker.clsControlPanel

Partial Public Class frmNewEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Saves the open lead to the database in one transaction. It writes the Enquiry header first,
    ''' then the product, attachment, link, contact and FTP detail tables, walking each row by row
    ''' so its IsDeleted flag and ID pick DELETE, INSERT, UPDATE or nothing. It then patches the
    ''' matching row of odt_enquiry so the grid shows the new values without a reload, commits, and
    ''' only then removes the files of deleted attachments. wl_enqID and wl_cusID must already hold
    ''' the lead and its customer. Any exception rolls the transaction back and is shown in a
    ''' message box.
    ''' </summary>
    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim lo_Trans As New Transaction
        Dim lr_Row As DataRow, lr_Newrow As DataRow
        Dim ls_EnqDate As String, ldt_EnqTime As DateTime, ll_EnqSourceID As Long
        Dim ll_Priority As Long, ls_RefBy As String, ls_remarks As String, ll_InsertReturn As Long, ll_updatereturn As Long
        Dim ds_name, ds_contactperson, ds_Address, ss_TelNo, ss_MobNo, ss_EmailID, ss_Website, ss_ClosureDate As String, mn_Amount As Double, ll_EnqTypeID As Long, ll_enqRegID As Long
        Dim ss_AttendedBy As String, ll_EnqStageID As Long, ll_EnqTypeSubID As Long, ll_EnqTeamID As Long, ll_EnqAssignedTo As Long
        Dim ll_index As Long
        Dim ls_Model As String
        Dim ls_deleteStmt As String
        Dim ls_conName As String, ls_conDesignation As String
        Dim ls_conMobile As String, ls_conTelephone As String, ls_conEmail As String, ls_conAddress As String
        ' Holds the names of attachment files whose rows are deleted. The files are removed only
        ' after the commit, so a save that fails and rolls back leaves them in place. lo_DelFilesS
        ' does the same for the FTP table.
        Dim lo_DelFiles As New System.Collections.Generic.List(Of String)
        Dim lo_DelFilesS As New System.Collections.Generic.List(Of String)
        Try
            ' The date is kept as a yyyy/MM/dd string, and that same string goes into both the
            ' UPDATE and the grid row.
            ls_EnqDate = Format(dtpEnqDate.Value.Date, "yyyy/MM/dd")
            ' Only the time of day is used. The short time string is turned back into a DateTime
            ' and later formatted as hh:mm tt, so 14:05 is written as 02:05 PM.
            ldt_EnqTime = dtpEnqTime.Value.ToShortTimeString
            ' An empty combo selection is stored as ID 0. The same pattern repeats for every
            ' lookup combo below.
            If IsNothing(cboSource.SelectedValue) Then
                ll_EnqSourceID = 0
            Else
                ll_EnqSourceID = cboSource.SelectedValue
            End If

            If IsNothing(cboPriority.SelectedValue) Then
                ll_Priority = 0
            Else
                ll_Priority = cboPriority.SelectedValue
            End If

            If txtReferredBy.Text = "" Then
                ls_RefBy = ""
            Else
                ' Single quotes are doubled so the text can sit inside the single-quoted literals
                ' of the SQL built below, and surrounding spaces are trimmed. An empty box gives
                ' an empty string, and the same holds for each text box that follows.
                ls_RefBy = Trim(txtReferredBy.Text.Replace("'", "''"))
            End If

            If txtRemarks.Text = "" Then
                ls_remarks = ""
            Else
                ls_remarks = Trim(txtRemarks.Text.Replace("'", "''"))
            End If
            If txtName.Text = "" Then
                ds_name = ""
            Else
                ds_name = Trim(txtName.Text.Replace("'", "''"))
            End If

            If txtContactPerson.Text = "" Then
                ds_contactperson = ""
            Else
                ds_contactperson = Trim(txtContactPerson.Text.Replace("'", "''"))
            End If

            If txtAddress.Text = "" Then
                ds_Address = ""
            Else
                ds_Address = Trim(txtAddress.Text.Replace("'", "''"))
            End If

            If txtTelNo.Text = "" Then
                ss_TelNo = ""
            Else
                ss_TelNo = Trim(txtTelNo.Text.Replace("'", "''"))
            End If

            If txtMobileNo.Text = "" Then
                ss_MobNo = ""
            Else
                ss_MobNo = Trim(txtMobileNo.Text.Replace("'", "''"))
            End If

            If txtEmailId.Text = "" Then
                ss_EmailID = ""
            Else
                ss_EmailID = Trim(txtEmailId.Text.Replace("'", "''"))
            End If

            If txtWebsite.Text = "" Then
                ss_Website = ""
            Else
                ss_Website = Trim(txtWebsite.Text.Replace("'", "''"))
            End If

            If txtAmount.Text = "" Then
                mn_Amount = 0
            Else
                ' The text is converted to Double implicitly, so non-numeric input throws and ends
                ' in the Catch before any statement is sent.
                mn_Amount = txtAmount.Text
            End If

            If IsNothing(cboCustType.SelectedValue) Then
                ll_EnqTypeID = 0
            Else
                ll_EnqTypeID = cboCustType.SelectedValue
            End If


            If IsNothing(cboRegion.SelectedValue) Then
                ll_enqRegID = 0
            Else
                ll_enqRegID = cboRegion.SelectedValue
            End If

            If txtAttendedBy.Text = "" Then
                ss_AttendedBy = ""
            Else
                ss_AttendedBy = txtAttendedBy.Text.Replace("'", "''")
            End If


            If IsNothing(cboEmpAssignedTo.SelectedValue) Then
                ll_EnqAssignedTo = 0
            Else
                ll_EnqAssignedTo = cboEmpAssignedTo.SelectedValue
            End If


            If IsNothing(cboEnqStage.SelectedValue) Then
                ll_EnqStageID = 0
            Else
                ll_EnqStageID = cboEnqStage.SelectedValue
            End If


            If IsNothing(cboEnqType.SelectedValue) Then
                ll_EnqTypeSubID = 0
            Else
                ll_EnqTypeSubID = cboEnqType.SelectedValue
            End If
            ' An unchecked picker gives the bare word Null, so the column is set to SQL NULL. A
            ' checked one gives a quoted yyyy-MM-dd literal. This is why the quotes belong to this
            ' value and not to the UPDATE text.
            If dtpClosureDate.Checked = False Then
                ss_ClosureDate = "Null"
            Else
                ss_ClosureDate = "'" & Format(dtpClosureDate.Value.Date, "yyyy-MM-dd") & "'"
            End If
            ' The team combo is read only in edition 5; in every other edition the team ID stays
            ' 0.
            If lg_Edition = 5 Then
                If IsNothing(cboTeam.SelectedValue) Then
                    ll_EnqTeamID = 0
                Else
                    ll_EnqTeamID = cboTeam.SelectedValue
                End If
            Else
                ll_EnqTeamID = 0
            End If
            ' Every statement from here to the commit runs in this one transaction, so a failure
            ' on any detail row also undoes the header update.
            lo_Trans.BeginTransaction()
            ' The header update targets wl_enqID and also stores wl_cusID as the lead's customer.
            ll_updatereturn = lo_Trans.UpdateStatement("UPDATE Enquiry set enqDate = '" & ls_EnqDate & "' , enqTime = '" & Format(ldt_EnqTime, "hh:mm tt") & "' , enqSource_usrcID = " & ll_EnqSourceID & " , enqPriority_usrcID = " & ll_Priority & " , enqRefferredBy = '" & ls_RefBy & "' , enqRemarks = '" & ls_remarks & "', enqName='" & ds_name & "', enqContactPerson='" & ds_contactperson & "', enqAddress='" & ds_Address & "', enqTelephone='" & ss_TelNo & "', enqMoblie='" & ss_MobNo & "', enqEmail='" & ss_EmailID & "', enqWebsite='" & ss_Website & "', enqAmount=" & mn_Amount & ",cusID=" & wl_cusID & " ,enqCustType_usrcID =" & ll_EnqTypeID & ",enqRegion_usrcID=" & ll_enqRegID & ",enqAttendedBy='" & ss_AttendedBy & "', enqStage_usrcID=" & ll_EnqStageID & ", enqType_usrcID=" & ll_EnqTypeSubID & ", enqClosureDate=" & ss_ClosureDate & " WHERE enqID = " & wl_enqID)
            ls_Model = ""
            ' Detail rows follow one rule. IsDeleted with an ID above 0 deletes the stored row. ID
            ' 0 inserts a new one, and an ID above 0 updates it. Product rows are rewritten in
            ' full, enqID included.
            For Each lr_Row In dt_EnqProdDetail.Rows
                If lr_Row("IsDeleted") = True Then
                    ' A deleted row with epID 0 was added and removed before any save, so no
                    ' statement is sent for it.
                    If lr_Row("epID") > 0 Then
                        lo_Trans.DeleteStatement("DELETE FROM EnquiryProduct WHERE epID = " & lr_Row("epID"))
                    End If
                Else
                    If lr_Row("epID") = 0 Then
                        ll_updatereturn = lo_Trans.InsertStatement("INSERT INTO EnquiryProduct(enqID,ProdID,bndID,epModel,epQuantity,epRate,epAmount,epDescription) VALUES(" & wl_enqID & "," & lr_Row("ProdID") & "," & lr_Row("bndID") & ", " & " '" & Convert.ToString(lr_Row("epModel")).Replace("'", "''") & "'," & lr_Row("Qty") & "," & lr_Row("Rate") & "," & lr_Row("Amount") & ",'" & Convert.ToString(lr_Row("epDescription")).Replace("'", "''") & "')")
                    ElseIf lr_Row("epID") > 0 Then
                        ls_Model = Convert.ToString(lr_Row("epModel"))
                        ls_Model = ls_Model.Replace("'", "''")
                        lo_Trans.UpdateStatement(" UPDATE EnquiryProduct SET enqID = " & wl_enqID & "," & " ProdID = " & lr_Row("ProdID") & ",bndID=" & lr_Row("bndID") & ", " & " epModel='" & ls_Model & "', epQuantity=" & lr_Row("Qty") & ", " & " epRate=" & lr_Row("Rate") & ",epAmount =" & lr_Row("Amount") & ",epDescription='" & Convert.ToString(lr_Row("epDescription")).Replace("'", "''") & "'" & " WHERE epID = " & lr_Row("epID") & " ")
                    End If
                End If
            Next
            ' Attachments are only inserted or deleted. A stored row that is not flagged falls
            ' into the empty ElseIf and is left as it is.
            For Each lr_Row In odt_EnqAttachment.Rows
                If lr_Row("IsDeleted") = True Then
                    If lr_Row("eaID") > 0 Then
                        ls_deleteStmt = "DELETE FROM EnquiryAttachment WHERE eaID = " & lr_Row("eaID")
                        lo_Trans.DeleteStatement(ls_deleteStmt)
                        ' The file name is kept so the file itself can be deleted after the
                        ' commit.
                        lo_DelFiles.Add(Convert.ToString(lr_Row("eaFileName")))
                    End If
                Else
                    If lr_Row("eaID") = 0 Then
                        ' ws_FileName and ws_FileFrom are form fields that are overwritten for
                        ' each new attachment, so after the loop they hold the last one.
                        ws_FileName = lr_Row("eaFileName")
                        ws_FileFrom = lr_Row("eaFilePath")
                        ls_deleteStmt = "INSERT INTO EnquiryAttachment(enqID,eaFileName,eaDate,eaType_usrcID,eaRemarks,eaFileSize) " & " VALUES(" & wl_enqID & ",'" & Convert.ToString(lr_Row("eaFileName")).Replace("'", "''") & "'," & "'" & Format(lr_Row("eaDate"), "yyyy-MM-dd") & "'," & lr_Row("eaType_usrcID") & "," & "'" & Convert.ToString(lr_Row("eaRemarks")).Replace("'", "''") & "'," & lr_Row("eaFileSize") & ") "
                        lo_Trans.InsertStatement(ls_deleteStmt)
                        ' The source path from eaFilePath is handed to the attachment store under
                        ' the Lead module and this lead's ID while the transaction is still open.
                        wo_cpAttachment.AddFile(ws_FileFrom, Attachment.eAttachmentModule.Lead, wl_enqID)
                    ElseIf lr_Row("eaID") > 0 Then
                    End If
                End If
            Next
            ' Links follow the same insert-or-delete rule as attachments. No file is added or
            ' collected for deletion here; only the row, with its elFilePath text, is written.
            For Each lr_Row In odt_EnqLink.Rows
                If lr_Row("IsDeleted") = True Then
                    If lr_Row("elID") > 0 Then
                        ls_deleteStmt = "DELETE FROM EnquiryLInk WHERE elID = " & lr_Row("elID")
                        lo_Trans.DeleteStatement(ls_deleteStmt)
                    End If
                Else
                    If lr_Row("elID") = 0 Then
                        ls_deleteStmt = "INSERT INTO EnquiryLink(enqID,elFileName,elDate,elType_usrcID, elRemarks,elFilePath) " & "VALUES(" & wl_enqID & ",'" & Convert.ToString(lr_Row("elFileName")).Replace("'", "''") & "'," & "'" & Format(lr_Row("elDate"), "yyyy-MM-dd") & "'," & lr_Row("elType_usrcID") & "," & "'" & Convert.ToString(lr_Row("elRemarks")).Replace("'", "''") & "','" & Convert.ToString(lr_Row("elFilePath")).Replace("'", "''") & "')"
                        lo_Trans.InsertStatement(ls_deleteStmt)
                    ElseIf lr_Row("elID") > 0 Then

                    End If
                End If
            Next
            ' Each contact field is escaped and trimmed before the IsDeleted check, so the values
            ' are ready for either the INSERT or the UPDATE below.
            For Each lr_Row In wodt_LeadContactDetail.Rows
                ls_conName = Convert.ToString(lr_Row("lConName"))
                ls_conName = Trim(ls_conName.Replace("'", "''"))
                ls_conDesignation = Convert.ToString(lr_Row("lConDesignation"))
                ls_conDesignation = Trim(ls_conDesignation.Replace("'", "''"))
                ls_conMobile = Convert.ToString(lr_Row("lConMobile"))
                ls_conMobile = Trim(ls_conMobile.Replace("'", "''"))
                ls_conTelephone = Convert.ToString(lr_Row("lConTelephone"))
                ls_conTelephone = Trim(ls_conTelephone.Replace("'", "''"))
                ls_conEmail = Convert.ToString(lr_Row("lConEmailID"))
                ls_conEmail = Trim(ls_conEmail.Replace("'", "''"))
                ls_conAddress = Convert.ToString(lr_Row("lConAddress"))
                ls_conAddress = Trim(ls_conAddress.Replace("'", "''"))
                ' As with products, a deleted contact with lConID 0 sends nothing, and a stored
                ' contact is rewritten in full on update.
                If lr_Row("IsDeleted") = True Then
                    If lr_Row("lConID") > 0 Then
                        ls_deleteStmt = "DELETE FROM LeadContact WHERE lConID = " & lr_Row("lConID")
                        lo_Trans.DeleteStatement(ls_deleteStmt)
                    End If
                Else
                    If lr_Row("lConID") = 0 Then
                        ls_deleteStmt = "INSERT INTO LeadContact(enqID,lConName,lConDesignation,lConMobile,lConTelephone,lConEmailID,lConAddress) " & "VALUES(" & wl_enqID & ",'" & ls_conName & "','" & ls_conDesignation & "','" & ls_conMobile & "' " & ",'" & ls_conTelephone & "','" & ls_conEmail & "','" & ls_conAddress & "')"
                        ll_InsertReturn = lo_Trans.InsertStatement(ls_deleteStmt)
                    ElseIf lr_Row("lConID") > 0 Then
                        ls_deleteStmt = "UPDATE LeadContact SET enqID = " & wl_enqID & "," & " lConName = '" & ls_conName & "', lConDesignation='" & ls_conDesignation & "'," & " lConMobile='" & ls_conMobile & "',lConTelephone ='" & ls_conTelephone & "'," & " lConEmailID='" & ls_conEmail & "',lConAddress ='" & ls_conAddress & "' " & " WHERE lConID = " & lr_Row("lConID") & " "
                        lo_Trans.UpdateStatement(ls_deleteStmt)
                    End If
                End If
            Next

            ' FTP rows go through wo_cpAttachmentS. New files are passed from efFilepath, and the
            ' names of deleted files wait in lo_DelFilesS until after the commit.
            For Each lr_Row In odt_EnqFTP.Rows
                If lr_Row("IsDeleted") = True Then
                    ls_deleteStmt = "DELETE FROM EnquiryFTP WHERE efID = " & lr_Row("efID")
                    lo_Trans.DeleteStatement(ls_deleteStmt)
                    lo_DelFilesS.Add(Convert.ToString(lr_Row("efFileName")))
                Else
                    If lr_Row("efID") = 0 Then
                        ls_deleteStmt = "INSERT INTO EnquiryFTP(enqID,efFileName,efDate,efType_usrcID,efRemarks,efFilesize) VALUES(" & wl_enqID & ",'" & Convert.ToString(lr_Row("efFileName")).Replace("'", "''") & "'," & "'" & Format(lr_Row("efDate"), "yyyy-MM-dd") & "'," & lr_Row("efType_usrcID") & "," & "'" & Convert.ToString(lr_Row("efRemarks")).Replace("'", "''") & "'," & lr_Row("efFilesize") & ")"
                        lo_Trans.InsertStatement(ls_deleteStmt)
                        wo_cpAttachmentS.AddFile(lr_Row("efFilepath"), AttachmentS.eAttachmentModule.Lead, wl_enqID)
                    ElseIf lr_Row("efID") > 0 Then

                    End If
                End If
            Next
            ' Rows.Find needs a primary key, so enqID is set as the key before the edited lead is
            ' looked up.
            odt_enquiry.PrimaryKey = New DataColumn() {odt_enquiry.Columns("enqID")}
            lr_Newrow = odt_enquiry.Rows.Find(wl_enqID)
            ' IndexOf returns -1 when Find found no row, for example when the lead is not in the
            ' loaded table. In that case the grid row is left unchanged.
            ll_index = odt_enquiry.Rows.IndexOf(lr_Newrow)
            If ll_index = -1 Then
            Else
                With odt_enquiry
                    .Rows(ll_index)("enqID") = wl_enqID
                    .Rows(ll_index)("enqDate") = ls_EnqDate
                    ' The time column has a different name depending on edition and license type,
                    ' so the matching one is written.
                    If lg_Edition = 5 Or lg_Edition = 7 Or lg_LicenseType = 3 Then
                        .Rows(ll_index)("Column1") = FormatDateTime(ldt_EnqTime, vbShortTime)
                    Else
                        .Rows(ll_index)("Expr1002") = FormatDateTime(ldt_EnqTime, vbShortTime)
                    End If
                    .Rows(ll_index)("CusId") = wl_cusID
                    .Rows(ll_index)("enqname") = ds_name
                    .Rows(ll_index)("enqcontactperson") = ds_contactperson
                    .Rows(ll_index)("enqAmount") = mn_Amount
                    .Rows(ll_index)("enqaddress") = ds_Address
                    .Rows(ll_index)("enqMoblie") = ss_MobNo
                    .Rows(ll_index)("enqemail") = ss_EmailID
                End With
            End If
            ' After rebinding, leads with the highest enqID are shown first.
            odt_enquiry.DefaultView.Sort = "enqID Desc"
            grdNewEnquiry.DataSource = odt_enquiry
            lo_Trans.CommitTransaction()
            ' The files are deleted only after the commit, so they are removed only once their
            ' database rows are gone for good.
            For Each ls_File As String In lo_DelFiles
                wo_cpAttachment.DeleteFile(Attachment.eAttachmentModule.Lead, wl_enqID, ls_File)
            Next
            For Each ls_File As String In lo_DelFilesS
                wo_cpAttachmentS.DeleteFile(ls_File, AttachmentS.eAttachmentModule.Lead, wl_enqID)
            Next
            MsgBox("Lead Saved.", vbInformation, "QuotationTracker")
        Catch ex As Exception
            ' Any failure, in SQL or in a file call, undoes the statements sent so far, and the
            ' error message is shown instead of the saved notice.
            lo_Trans.RollbackTransaction()
            MsgBox(ex.Message, vbCritical, "QuotationTracker")
        End Try
    End Sub

End Class
