' Loads one enquiry, chosen by the form-level wl_enqID, into this history form: its follow-ups,
' header fields, products, ordered products, attachments, FTP files, links, quotations,
' reassignment history, status and payment details, and lead contacts. Each section builds a
' SELECT with wl_enqID joined into the text, fills a DataTable through
' clsDataStore.Access.FillStatement, and then binds the table to a grid or copies its first row
' into text boxes, with DBNull shown as an empty string. Several tables and wl_TeamID are
' form-level state that other members of the partial class can read after this runs. The order
' matters: wp_Clear runs before any query, and each grid-styling helper runs after its grid's
' DataSource is set. The follow-up column visibility block runs near the end, after binding,
' because it addresses columns by position.
Partial Public Class frmEnquiryHistory
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the sections one after another inside a single Try. If any query or conversion throws,
    ''' the rest is skipped and the message is shown. Fields and grids already filled by earlier
    ''' sections keep their new values, and later ones keep whatever they held before.
    ''' </summary>
    Private Sub wp_Retrieve()
        Dim odt_Header As New DataTable
        Dim odt_Dates As New DataTable
        Dim odr As DataRow
        Dim ProjectID As Long
        Dim ProjectName As String
        Dim str_QueryChild As String

        Try

            ' The wait cursor is put back at the end of the Try and again after the Try block.
            ' That second reset covers the exception path, where the first one is never reached.
            Me.Cursor = Cursors.WaitCursor

            ' Called before any query, so every value written below lands after the clear and is
            ' not undone by it.
            wp_Clear()

            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            '                 RETRIEVING FOLLOWUP DETAILS
            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

            str_QueryChild = "SELECT Followup.fupDate AS [Date]," & _
                                ClsFieldParser.FormatTimeField("Followup.fupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Time], " & _
                                "usrChild.usrcName AS [Type], Followup.fupRemarks AS [Notes], Followup.fupNextDate AS [Next Date]," & _
                                ClsFieldParser.FormatTimeField("Followup.fupNextTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Next Time], " & _
                      " Employee.empName AS [Followed By], Followup.fupNextRemarks AS [Followup History]  " & _
                      "FROM (Followup LEFT JOIN usrChild ON Followup.fupType_usrcID = usrChild.usrcID) LEFT JOIN Employee ON Followup.empID = Employee.empID " & _
                      " WHERE enqID = " & wl_enqID

            ' Fills the form-level dt_FollowupDetails and binds it to grdFollowUp. The SELECT
            ' column order fixes the grid's column positions: 0 Date, 1 Time, 2 Type, 3 Notes, 4
            ' Next Date, 5 Next Time, 6 Followed By, 7 Followup History. The chkShowNextDetail
            ' block further down addresses these columns by number. The LEFT JOINs keep follow-ups
            ' whose type or employee has no match, leaving Type or Followed By null. The two time
            ' columns come from ClsFieldParser.FormatTimeField called with hhmm and a ":"
            ' separator.
            clsDataStore.Access.FillStatement(str_QueryChild, dt_FollowupDetails)
            grdFollowUp.DataSource = dt_FollowupDetails

            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            '                 RETRIEVING ENQUIRY DETAILS
            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

            str_QueryChild = "SELECT Enquiry.enqID, Enquiry.enqDate," & _
                            ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqtime, " & _
                             "Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAddress,  " & _
                             "Enquiry.enqTelephone, Enquiry.enqMoblie, Enquiry.enqEmail, Enquiry.enqWebsite, " & _
                             "Enquiry.enqRefferredBy, Enquiry.enqAttendedBy,  Enquiry.enqAmount,Enquiry.enqRemarks, " & _
                             "Enquiry.enqNextFupDate," & _
                             ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as Enqnextfollowuptime, " & _
                             "Enquiry.enqNextFupRemarks, " & _
                             "[Customer Type].usrcName as customertype,  " & _
                             "Region.usrcName as region, Source.usrcName as source, " & _
                             "Priority.usrcName as priority,Status.syscName as Status,  " & _
                             "Stage.usrcName AS [Stage], Enquiry.cusID, Customer.cusName, LeadType.usrcName AS [LeadType], " & _
                             "Enquiry.enqClosureDate, Team.tName, Emp.empName, Enquiry.tID " & _
                             " FROM (((((((((Enquiry LEFT JOIN usrChild AS [Customer Type] ON Enquiry.enqCustType_usrcID = [Customer Type].usrcID) " & _
                             " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) " & _
                             " LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID) " & _
                             " LEFT JOIN usrChild AS Priority ON Enquiry.enqPriority_usrcID = Priority.usrcID) " & _
                             "LEFT JOIN sysChild AS Status ON Enquiry.enqStatus_syscID = Status.syscID) LEFT JOIN Customer ON Enquiry.cusID = Customer.cusID) " & _
                             "LEFT JOIN usrChild Stage ON Enquiry.enqStage_usrcID = Stage.usrcID) LEFT JOIN usrChild LeadType ON Enquiry.enqType_usrcID = LeadType.usrcID) LEFT JOIN Team ON Team.tID = Enquiry.tID) " & _
                             "LEFT JOIN Employee AS Emp ON Emp.empID = Enquiry.empID " & _
                             "WHERE enqId =  " & wl_enqID

            ' Header query with nine LEFT JOINs, so a missing lookup row gives a null name column
            ' instead of dropping the enquiry. Lookup names for customer type, region, source,
            ' priority, stage and lead type all come from usrChild under different aliases. Status
            ' comes from sysChild. If no enquiry matches wl_enqID, odt_Header stays empty and both
            ' row-count guards skip every header field.
            clsDataStore.Access.FillStatement(str_QueryChild, odt_Header)


            If odt_Header.Rows.Count > 0 Then
                ' The loop runs once per returned row, but every read uses Rows(0). With several
                ' rows, the same first-row values are written on each pass.
                For Each odr In odt_Header.Rows

                    If IsDBNull(odt_Header.Rows(0)("enqId")) Then
                        ' A null enquiry id is shown as the text "auto", not as an empty box.
                        txtEnquiryNo.Text = "auto"
                    Else
                        txtEnquiryNo.Text = odt_Header.Rows(0)("enqId")
                    End If

                    'Date
                    If IsDBNull(odt_Header.Rows(0)("enqDate")) Then
                        txtEnqDate.Text = ""
                    Else
                        txtEnqDate.Text = odt_Header.Rows(0)("enqDate")
                    End If

                    'Time
                    If IsDBNull(odt_Header.Rows(0)("enqTime")) Then
                        txtEnqTime.Text = ""
                    Else
                        txtEnqTime.Text = odt_Header.Rows(0)("enqTime")
                    End If

                    'Customer
                    If IsDBNull(odt_Header.Rows(0)("cusID")) OrElse odt_Header.Rows(0)("cusID") = 0 Then
                        ' A null cusID and a cusID of 0 both mean no linked customer: the picture
                        ' is hidden and its Tag is emptied. OrElse short-circuits, so the "= 0"
                        ' comparison never receives a DBNull.
                        ProjectID = 0
                        picCustomer.Visible = False
                        picCustomer.Tag = ""
                    Else
                        ' With a customer present, its id goes into the local ProjectID. Its name
                        ' is converted with ToString and stored in picCustomer.Tag, where it stays
                        ' after this method returns.
                        ProjectID = odt_Header.Rows(0)("cusID")
                        ProjectName = odt_Header.Rows(0)("cusName").ToString()

                        picCustomer.Visible = True
                        picCustomer.Tag = ProjectName
                    End If


                    'CustomerName
                    If IsDBNull(odt_Header.Rows(0)("enqName")) Then
                        txtName.Text = ""
                        txtEnqName.Text = ""
                    Else
                        ' The enquiry name is written to two boxes. Contact person, telephone,
                        ' email and region below follow the same pattern, so a change to one box
                        ' of a pair should be made to both.
                        txtName.Text = odt_Header.Rows(0)("enqName")
                        txtEnqName.Text = odt_Header.Rows(0)("enqName")
                    End If

                    'CUstContact
                    If IsDBNull(odt_Header.Rows(0)("enqContactPerson")) Then
                        txtEnqContact.Text = ""
                        txtMore_ContactPerson.Text = ""
                    Else
                        txtEnqContact.Text = odt_Header.Rows(0)("enqContactPerson")
                        txtMore_ContactPerson.Text = odt_Header.Rows(0)("enqContactPerson")
                    End If

                    'Address
                    If IsDBNull(odt_Header.Rows(0)("enqAddress")) Then
                        txtAddress.Text = ""
                    Else
                        txtAddress.Text = odt_Header.Rows(0)("enqAddress")
                    End If

                    'Tel no
                    If IsDBNull(odt_Header.Rows(0)("enqTelephone")) Then
                        txtTelNo.Text = ""
                        txtEnqTeleNo.Text = ""
                    Else
                        txtTelNo.Text = odt_Header.Rows(0)("enqTelephone")
                        txtEnqTeleNo.Text = odt_Header.Rows(0)("enqTelephone")
                    End If

                    'Mobile No
                    If IsDBNull(odt_Header.Rows(0)("enqMoblie")) Then
                        txtMobileNo.Text = ""
                    Else
                        ' The mobile number is also written to txtMobile in a separate block
                        ' further down, from the same enqMoblie column.
                        txtMobileNo.Text = odt_Header.Rows(0)("enqMoblie")
                    End If

                    'Email Id
                    If IsDBNull(odt_Header.Rows(0)("enqEmail")) Then
                        txtEmailId.Text = ""
                        txtEnqEmailid.Text = ""
                    Else
                        txtEmailId.Text = odt_Header.Rows(0)("enqEmail")
                        txtEnqEmailid.Text = odt_Header.Rows(0)("enqEmail")

                    End If

                    ' Website
                    If IsDBNull(odt_Header.Rows(0)("enqWebsite")) Then
                        txtWebsite.Text = ""
                    Else
                        txtWebsite.Text = odt_Header.Rows(0)("enqWebsite")
                    End If

                    'Customer Type
                    If IsDBNull(odt_Header.Rows(0)("customertype")) Then
                        txtCustomerType.Text = ""
                    Else
                        txtCustomerType.Text = odt_Header.Rows(0)("customertype")
                    End If

                    'Source
                    If IsDBNull(odt_Header.Rows(0)("Source")) Then
                        txtSource.Text = ""
                    Else
                        txtSource.Text = odt_Header.Rows(0)("Source")
                    End If

                    'Priority
                    If IsDBNull(odt_Header.Rows(0)("Priority")) Then
                        txtPriority.Text = ""
                    Else
                        txtPriority.Text = odt_Header.Rows(0)("Priority")
                    End If

                    'Referredby
                    If IsDBNull(odt_Header.Rows(0)("enqRefferredBy")) Then
                        txtReferredBy.Text = ""
                    Else
                        txtReferredBy.Text = odt_Header.Rows(0)("enqRefferredBy")
                    End If

                    'Attended By
                    If IsDBNull(odt_Header.Rows(0)("enqAttendedBy")) Then
                        txtAttendedBy.Text = ""
                    Else
                        txtAttendedBy.Text = odt_Header.Rows(0)("enqAttendedBy")
                    End If

                    'Remarks
                    If IsDBNull(odt_Header.Rows(0)("enqRemarks")) Then
                        txtRemarks.Text = ""
                    Else
                        txtRemarks.Text = odt_Header.Rows(0)("enqRemarks")
                    End If

                    'Region
                    If IsDBNull(odt_Header.Rows(0)("region")) Then
                        txtRegion.Text = ""
                        txtEnqRegion.Text = ""
                    Else
                        txtRegion.Text = odt_Header.Rows(0)("region")
                        txtEnqRegion.Text = odt_Header.Rows(0)("region")

                    End If

                    'Mobile 
                    If IsDBNull(odt_Header.Rows(0)("enqMoblie")) Then
                        txtMobile.Text = ""
                    Else
                        txtMobile.Text = odt_Header.Rows(0)("enqMoblie")
                    End If

                    'Total Amount

                    If IsDBNull(odt_Header.Rows(0)("enqAmount")) Then
                        ' A null amount shows 0, unlike the other header fields, which show an
                        ' empty string.
                        txtAmount.Text = 0
                    Else
                        txtAmount.Text = odt_Header.Rows(0)("enqAmount")
                    End If

                    'Stage
                    If IsDBNull(odt_Header.Rows(0)("Stage")) Then
                        txtEnqStage.Text = ""
                    Else
                        txtEnqStage.Text = odt_Header.Rows(0)("Stage")
                    End If

                    'Lead Type
                    If IsDBNull(odt_Header.Rows(0)("leadtype")) Then
                        txtEnqType.Text = ""
                    Else
                        txtEnqType.Text = odt_Header.Rows(0)("leadtype")
                    End If

                    'Tentative Closure Date
                    If IsDBNull(odt_Header.Rows(0)("enqClosureDate")) Then
                        txtTentClosureDate.Text = ""
                    Else
                        txtTentClosureDate.Text = odt_Header.Rows(0)("enqClosureDate")
                    End If

                Next
            End If

            'Next Followupdate
            If odt_Header.Rows.Count > 0 Then
            ' The next-follow-up, team and assignee fields sit outside the loop but under a second
            ' row-count guard, so they also read only Rows(0). DataRow.IsNull here gives the same
            ' result as the IsDBNull checks used elsewhere.
            If odt_Header.Rows(0).IsNull("enqNextFupDate") Then
                txtNextFollowupDate.Text = ""
            Else
                txtNextFollowupDate.Text = odt_Header.Rows(0)("enqNextFupDate")
            End If

            'NExt Followuptime
            If IsDBNull(odt_Header.Rows(0)("Enqnextfollowuptime")) Then
                txtNextFollowupTime.Text = ""
            Else
                txtNextFollowupTime.Text = odt_Header.Rows(0)("Enqnextfollowuptime")
            End If

            'Next Followupremarks
            If IsDBNull(odt_Header.Rows(0)("enqNextFupRemarks")) Then
                txtNextFollowupRemarks.Text = ""
            Else
                txtNextFollowupRemarks.Text = odt_Header.Rows(0)("enqNextFupRemarks")
            End If
            If IsDBNull(odt_Header.Rows(0)("tName")) Then
                txtTeam.Text = ""
                ' wl_TeamID is form-level state. It is 0 whenever tName is null, including when
                ' Enquiry.tID is set but no Team row matches it.
                wl_TeamID = 0
            Else
                txtTeam.Text = odt_Header.Rows(0)("tName")
                ' The team id is read from Enquiry.tID, the column returned last by the header
                ' query, not from the Team table.
                wl_TeamID = odt_Header.Rows(0)("tID")
            End If

            If IsDBNull(odt_Header.Rows(0)("empName")) Then
                txtAssignedTo.Text = ""
            Else
                txtAssignedTo.Text = odt_Header.Rows(0)("empName")
            End If
            End If

            '******************** Enquiry Product
            str_QueryChild = "Select Product.Prodname FROM Product, EnquiryProduct" & " WHERE Product.prodid = EnquiryProduct.Prodid AND EnquiryProduct.Enqid =" & wl_enqID

            ' Only products that have an EnquiryProduct row for this enquiry are listed, because
            ' the WHERE clause pairs the two tables. The table returned by FillStatement is bound
            ' directly, and each item shows its Prodname value.
            lstProdEnquiry.DataSource = clsDataStore.Access.FillStatement(str_QueryChild)
            lstProdEnquiry.DisplayMember = "Prodname"

            ' PRODUCT DETAILS
            str_QueryChild = "SELECT Product.prodName AS [Product Name], Brand.bndName As [Brand], " & _
                 "EnquiryProduct.epModel As [Model], EnquiryProduct.epQuantity AS [Quantity],  " & _
                 "EnquiryProduct.epRate AS [Rate], EnquiryProduct.epAmount AS [Amount], EnquiryProduct.epDescription AS [Description] " & _
                 "FROM (Product LEFT JOIN EnquiryProduct ON Product.prodID = EnquiryProduct.prodID) " & _
                   "LEFT JOIN Brand ON Brand.bndID = EnquiryProduct.bndID " & _
                 "WHERE EnquiryProduct.enqID=" & wl_enqID
            ' The WHERE on EnquiryProduct.enqID drops the null-extended rows of the LEFT JOIN. As
            ' a result, only products with an EnquiryProduct row for this enquiry appear, and
            ' Brand stays null when no brand matches. wp_AddTableStylesToProduct runs after the
            ' form-level dt_ProductDetail is filled.
            clsDataStore.Access.FillStatement(str_QueryChild, dt_ProductDetail)

            wp_AddTableStylesToProduct()

            'PRODUCT GRID5
            str_QueryChild = "SELECT Product.prodName AS [Product Name], Brand.bndName As [Brand], " & _
                 "OrderProduct.opModel As [Model], OrderProduct.opQuantity AS [Quantity],  " & _
                 "OrderProduct.opRate AS [Rate], OrderProduct.opAmount AS [Amount], OrderProduct.opDescription AS [Description] " & _
                 "FROM (Product LEFT JOIN OrderProduct ON Product.prodID = OrderProduct.prodID) " & _
                  "LEFT JOIN Brand ON Brand.bndID = OrderProduct.bndID " & _
                 "WHERE OrderProduct.enqID=" & wl_enqID
            ' Same shape as the enquiry-product query, but over OrderProduct. Its rows go into the
            ' form-level dt_OrderProductDetail, which is bound to grdOrderProduct before
            ' wp_AddTableStyleStatus is called.
            clsDataStore.Access.FillStatement(str_QueryChild, dt_OrderProductDetail)
            grdOrderProduct.DataSource = dt_OrderProductDetail
            wp_AddTableStyleStatus()

            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            '                 RETRIEVING ATTACHMENT DETAILS
            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

            str_QueryChild = "SELECT  eaDate as [Date], eaFileName as [File Name], uc.usrcName AS [Document Type], eaRemarks " & _
                      "as [Notes] FROM EnquiryAttachment LEFT JOIN UsrChild AS uc ON uc.usrcID=EnquiryAttachment.eaType_usrcID " & _
                      " WHERE EnqID =" & wl_enqID

            ' Attachment rows for this enquiry, with the document type name looked up in UsrChild.
            ' A missing type leaves Document Type null and does not hide the row. The grid is
            ' styled only after binding.
            clsDataStore.Access.FillStatement(str_QueryChild, dt_FollowUpAttachment)
            grdAttachment.DataSource = dt_FollowUpAttachment
            wp_AddTableStyleAttachment()

            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            '                 RETRIEVING FTP DETAILS
            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

            str_QueryChild = "SELECT efDate as [Date],efFileName as [File Name],uc.usrcName AS [Document Type], efRemarks " & _
                       "as [Notes] FROM EnquiryFTP LEFT JOIN UsrChild AS uc ON uc.usrcID=EnquiryFTP.efType_usrcID " & _
                       " WHERE EnqID =" & wl_enqID

            ' Same layout as the attachment query, read from EnquiryFTP into dt_FollowupFTP. The
            ' four columns share the attachment grid's headers and are styled by
            ' wp_AddTableStyleAttachmentS.
            clsDataStore.Access.FillStatement(str_QueryChild, dt_FollowupFTP)
            grdFTP.DataSource = dt_FollowupFTP
            wp_AddTableStyleAttachmentS()

            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            '                 RETRIEVING LINK DETAILS
            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

            str_QueryChild = "SELECT elDate As [File Date],elFilePath as [File Path],elFileName as [File Name],elRemarks as [Remarks] " & _
                    "FROM EnquiryLink" & _
                    " WHERE EnqID =" & wl_enqID

            ' Link rows are bound without a styling call, so the grid shows the SELECT aliases as
            ' its column headers.
            clsDataStore.Access.FillStatement(str_QueryChild, dt_FollowupLink)
            grdFollowupLink.DataSource = dt_FollowupLink

            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            '                 RETRIEVING QUOTATION DETAILS
            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

            str_QueryChild = "SELECT  QuotationHeader.qhID AS [QID], QuotationHeader.qhNo AS [Quotation No] " & _
                          ",QuotationHeader.qhDate AS [Date], QuotationHeader.qhNetAmount AS [Amount] " & _
                          "FROM QuotationHeader " & _
                          "WHERE QuotationHeader.enqID = " & wl_enqID

            ' The quotation id is returned as QID alongside the number, date and net amount. It
            ' stays available in odt_Quotation for any code that reads the bound grid rows.
            clsDataStore.Access.FillStatement(str_QueryChild, odt_Quotation)
            grdQuotation.DataSource = odt_Quotation
            wp_AddTableStyleQuotation()

            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            '                 RETRIEVING REASSIGN DETAILS
            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            If lg_Edition = 5 Then
                ' When lg_Edition equals 5, From Team and To Team come from two Team joins.
                ' Otherwise they are the constant ''. Both branches return the same seven aliased
                ' columns, so odt_ReAssign, grdReAssign and wp_AddTableStyleReassign see one
                ' column layout in either case.
                str_QueryChild = "SELECT enqID AS [Lead No],erhDate AS [Date],E1.empName AS [From Employee],E2.empName AS [To Employee], T1.tName AS [From Team], T2.tName AS [To Team],erhReason AS [Reason] " & _
                                    "  FROM (((EnquiryReassignHistory LEFT JOIN Employee AS E1 ON EnquiryReassignHistory.empID_From = E1.empID) LEFT JOIN Employee AS E2 ON EnquiryReassignHistory.empID_To = E2.empID) LEFT JOIN Team AS T1 ON EnquiryReassignHistory.tID_From = T1.tID) LEFT JOIN Team AS T2 ON EnquiryReassignHistory.tID_To = T2.tID " & _
                                       "WHERE enqID = " & wl_enqID
            Else
                str_QueryChild = "SELECT enqID AS [Lead No],erhDate AS [Date],E1.empName AS [From Employee],E2.empName AS [To Employee], '' AS [From Team], '' AS [To Team],erhReason AS [Reason] " & _
                                    " FROM (EnquiryReassignHistory LEFT JOIN Employee AS E1 ON EnquiryReassignHistory.empID_From = E1.empID) LEFT JOIN Employee AS E2 ON EnquiryReassignHistory.empID_To = E2.empID " & _
                                       "WHERE enqID = " & wl_enqID
            End If
            ' Reassignment rows keep null employee or team names when a referenced id has no
            ' matching row, because every join is a LEFT JOIN.
            clsDataStore.Access.FillStatement(str_QueryChild, odt_ReAssign)
            grdReAssign.DataSource = odt_ReAssign
            wp_AddTableStyleReassign()

            '*****enquiry booking details

            str_QueryChild = "SELECT Enquiry.enqID, Enquiry.enqStatusDate, Enquiry.enqStatusRemarks, " & _
                            "Enquiry.enqBankName, Enquiry.enqChequeNo, Enquiry.enqAmountPaid, " & _
                            "Enquiry.enqPaymentDate,  Enquiry.enqPaymentRemark, Enquiry.enqBookedAmount, " & _
                            "Enquiry.enqIncentive, " & _
                            " sysChild.syscName, Payment.usrcName as payment, Reason.usrcName as reason FROM ((Enquiry LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID) " & _
                            " LEFT JOIN usrChild AS Reason ON Enquiry.enqReason_usrcID = Reason.usrcID) " & _
                            " LEFT JOIN usrChild AS Payment ON Enquiry.enqPaymentType_usrcID = Payment.usrcID WHERE Enquiry.enqID=" & wl_enqID


            ' A second query on the same Enquiry row reads the status, payment and booking fields
            ' into the local odt_Dates. The status name again comes from sysChild, and payment
            ' type and reason come from usrChild aliases.
            clsDataStore.Access.FillStatement(str_QueryChild, odt_Dates)

            If odt_Dates.Rows.Count > 0 Then
                'Status Date
                If IsDBNull(odt_Dates.Rows(0)("enqStatusDate")) Then
                    txtStatusDate.Text = ""
                Else
                    txtStatusDate.Text = odt_Dates.Rows(0)("enqStatusDate")
                End If

                'payment status
                If IsDBNull(odt_Dates.Rows(0)("syscName")) Then
                    ' A null status is shown as "Open". The closure picture and label are hidden
                    ' only when lg_Edition equals 5, and are left unchanged otherwise.
                    txtOstatus.Text = "Open"
                    If lg_Edition = 5 Then
                        pbClosure.Visible = False
                        lblClosureStatus.Visible = False
                    End If
                Else
                    txtOstatus.Text = odt_Dates.Rows(0)("syscName")
                    ' And evaluates both sides, with the same result as AndAlso here. For example,
                    ' the status "Won" shows the label "Won" and the Won image. A status other
                    ' than Open that is not Won, Lost or Cancel still shows the label, but the
                    ' image keeps whatever it held before.
                    If lg_Edition = 5 And txtOstatus.Text <> "Open" Then
                        pbClosure.Visible = True
                        lblClosureStatus.Visible = True
                        lblClosureStatus.Text = txtOstatus.Text
                        If lblClosureStatus.Text = "Won" Then
                            pbClosure.Image = My.Resources.wWon2018
                        ElseIf lblClosureStatus.Text = "Lost" Then
                            pbClosure.Image = My.Resources.wLost2018
                        ElseIf lblClosureStatus.Text = "Cancel" Then
                            pbClosure.Image = My.Resources.wCanel2018
                        End If
                    End If
                End If

                'reason
                If IsDBNull(odt_Dates.Rows(0)("reason")) Then
                    txtReason.Text = ""
                Else
                    txtReason.Text = odt_Dates.Rows(0)("reason")
                End If

                'status remarks
                If IsDBNull(odt_Dates.Rows(0)("enqStatusRemarks")) Then
                    txtStatusRemarks.Text = ""
                Else
                    txtStatusRemarks.Text = odt_Dates.Rows(0)("enqStatusRemarks")
                End If

                'payment type
                If IsDBNull(odt_Dates.Rows(0)("payment")) Then
                    txtPaymentType.Text = ""
                Else
                    txtPaymentType.Text = odt_Dates.Rows(0)("payment")
                End If

                'bankname / dd no
                If IsDBNull(odt_Dates.Rows(0)("enqBankName")) Then
                    txtBankName.Text = ""
                Else
                    txtBankName.Text = odt_Dates.Rows(0)("enqBankName")
                End If

                'cheque no
                If IsDBNull(odt_Dates.Rows(0)("enqChequeNo")) Then
                    txtChequeNo.Text = ""
                Else
                    txtChequeNo.Text = odt_Dates.Rows(0)("enqChequeNo")
                End If

                'amount paid 
                If IsDBNull(odt_Dates.Rows(0)("enqAmountPaid")) Then
                    ' The amount paid, like the booked amount and incentive below, shows an empty
                    ' string when null, not the 0 used for the header amount.
                    txtAmountPaid.Text = ""
                Else
                    txtAmountPaid.Text = odt_Dates.Rows(0)("enqAmountPaid")
                End If

                'payment date
                If IsDBNull(odt_Dates.Rows(0)("enqPaymentDate")) Then
                    txtPaymentdate.Text = ""
                Else
                    txtPaymentdate.Text = odt_Dates.Rows(0)("enqPaymentDate")
                End If

                'payment remarks
                If IsDBNull(odt_Dates.Rows(0)("enqPaymentRemark")) Then
                    txtPaymentRemarks.Text = ""
                Else
                    txtPaymentRemarks.Text = odt_Dates.Rows(0)("enqPaymentRemark")
                End If

                'booked amount
                If IsDBNull(odt_Dates.Rows(0)("enqBookedAmount")) Then
                    txtTotalAmt.Text = ""
                Else
                    txtTotalAmt.Text = odt_Dates.Rows(0)("enqBookedAmount")
                End If

                'incentive
                If IsDBNull(odt_Dates.Rows(0)("enqIncentive")) Then
                    txtIncentive.Text = ""
                Else
                    txtIncentive.Text = odt_Dates.Rows(0)("enqIncentive")
                End If
            End If


            '*****lead contact dEtails

            str_QueryChild = " SELECT c.enqID,c.lConID,c.lConName,c.lConDesignation, c.lConMobile,c.lConTelephone,c.lConEmailID, c.lConAddress From LeadContact c LEFT JOIN Enquiry e ON e.enqID=c.enqID WHERE c.enqID= " & wl_enqID
            ' Contacts are selected by c.enqID. The LEFT JOIN to Enquiry adds no columns and
            ' removes no rows. The result goes into the form-level wodt_LeadContacts, which is
            ' bound and then styled.
            clsDataStore.Access.FillStatement(str_QueryChild, wodt_LeadContacts)
            grdLeadContacts.DataSource = wodt_LeadContacts
            wp_AddTableStyleLeadContact()
            ' The column numbers follow the follow-up SELECT order: 3 Notes, 4 Next Date, 5 Next
            ' Time, 6 Followed By, 7 Followup History. When checked, columns 4 to 7 are shown,
            ' with Notes 250 wide and the history 350 wide. When unchecked, columns 4 to 7 are
            ' hidden and Notes is widened to 547. Reordering that SELECT changes which columns
            ' this block toggles.
            If chkShowNextDetail.Checked Then
                With grdFollowUp
                    .Columns(4).Visible = True
                    .Columns(5).Visible = True
                    .Columns(6).Visible = True
                    .Columns(7).Visible = True
                    .Columns(3).Width = 250
                    .Columns(7).Width = 350
                End With
            Else
                With grdFollowUp
                    .Columns(4).Visible = False
                    .Columns(5).Visible = False
                    .Columns(6).Visible = False
                    .Columns(7).Visible = False
                    .Columns(3).Width = 547
                End With
            End If

            '*******For Total Record Count*********************************
            If lg_Edition = 5 Then
                ' wp_TotalCount is called only when lg_Edition equals 5, after every grid has been
                ' filled.
                wp_TotalCount()
            End If

            ' Clears any error marks that ErrEnquiry shows on the attachment, FTP and quotation
            ' grids. This runs only when every section above has completed without an exception.
            ErrEnquiry.SetError(grdAttachment, "")
            ErrEnquiry.SetError(grdFTP, "")
            ErrEnquiry.SetError(grdQuotation, "")

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            ' Any exception from any section ends up here. The message appears in a critical
            ' message box titled QuotationTracker, and no section after the failing one runs.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally

            ' Drops only the local references. The form-level tables filled above stay bound to
            ' their grids.
            odt_Header = Nothing
            odr = Nothing
            str_QueryChild = Nothing

        End Try

        ' Runs on both the normal and the exception path, so the wait cursor set at the start is
        ' always replaced.
        Me.Cursor = Cursors.Arrow


    End Sub

End Class
