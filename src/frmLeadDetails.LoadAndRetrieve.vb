' Loads one lead (enquiry) into the details form and fills its related grids. On Load, rights
' checks and grid styling run first. The quotation table is then bound to a result with columns
' but no rows, so its grid has columns before any data exists. wp_Retrieve then reads the enquiry
' identified by wl_enqID, along with its contacts, follow-ups, products, attachments, FTP files,
' links and quotations, refilling shared form-level wodt_ tables in place. lg_Edition decides
' remark limits, the Assigned To text, team totals and which product columns show. Each routine
' catches its own errors and reports them in a message box.
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging
Imports System.Data.OleDb
Imports System.Security.Cryptography

Partial Public Class frmLeadDetails
    Inherits System.Windows.Forms.Form

    Private Sub frmLeadDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The wait cursor is set before the Try and reset after the End Try, so it is restored
        ' even when a step below throws.
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Rights are checked before any styling or data access; every later step depends on
            ' this having run first.
            wp_CheckRightsOnLoad()
            wp_TableFormat()
            wp_AddTableStyles()
            wp_CP_Settings()
            wp_AddTableStylesToProduct()
            wp_AddTableStylesToContacts()

            Dim ls_sql As String

            ' The condition 1 <> 1 is never true, so the query returns the QID, Quotation No, Date
            ' and Amount columns with zero rows. This gives the quotation grid a schema for
            ' wp_AddTableStylesQuotation to style before any enquiry is read.
            ls_sql = "SELECT QuotationHeader.qhID AS [QID], QuotationHeader.qhNo AS [Quotation No]," _
                 & "QuotationHeader.qhDate AS [Date], QuotationHeader.qhNetAmount AS [Amount] FROM QuotationHeader WHERE 1 <> 1 "
            ' This creates the table object that wp_Retrieve later refills through the
            ' two-argument FillStatement overload, so the grid stays bound to the same table.
            wodt_Quotation = clsDataStore.Access.FillStatement(ls_sql)

            grdQuotation.DataSource = wodt_Quotation
            wp_AddTableStylesQuotation()

            wp_SetRemarkLength()

            ' Default amount for the form; wp_Retrieve overwrites it with enqAmount when that
            ' column is not null.
            txtAmount.Text = 0

            ' wp_Retrieve reads wl_enqID, so that field must hold the enquiry's ID before the form
            ' loads.
            wp_Retrieve()

            ' Titles and edition-specific control setup run only after the record is displayed. In
            ' edition 5, wp_TotalCount also runs at the end of wp_Retrieve, so it runs twice
            ' during load.
            wp_SetReportTitle()
            wp_SetControlEdition()
            If lg_Edition = 5 Then
                wp_Get_ReportTitle_Team()
                wp_TotalCount()
            End If

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' In edition 5, both remark boxes allow 1000 characters; in every other edition they allow
    ''' 250. MaxLength limits only what the user types. Text assigned from the database in
    ''' wp_Retrieve is not cut to this length.
    ''' </summary>
    Private Sub wp_SetRemarkLength()
        Me.Cursor = Cursors.WaitCursor
        Try
            If lg_Edition = 5 Then
                txtNextFollowupRemarks.MaxLength = 1000
                txtRemarks.MaxLength = 1000
            Else
                txtNextFollowupRemarks.MaxLength = 250
                txtRemarks.MaxLength = 250
            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Reads the enquiry row for wl_enqID into the header text boxes, then fills each child table
    ''' for the same ID. Values are read from Rows(0), so at least one row must match. If none does,
    ''' the index error is caught below, a message is shown, and every field after the failure keeps
    ''' its previous content.
    ''' </summary>
    Private Sub wp_Retrieve()

        Dim ll_CustomerID As Long
        Dim ls_Sql As String
        Dim ls_CustomerName As String

        Try

            Dim odt_temp As New DataTable

            Me.Cursor = Cursors.WaitCursor
            ' Six aliases of usrChild resolve the customer type, region, source, stage, priority
            ' and lead type lookups. All joins are LEFT JOINs, so the enquiry row is still
            ' returned when a lookup ID is unset; the lookup column then comes back as DBNull. The
            ' nested parentheses are the form Access SQL needs when more than two joins are
            ' chained. Both time fields are formatted as hh:mm with a colon separator. wl_enqID is
            ' concatenated into the text, so it must be numeric.
            ls_Sql = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", _
                     ClsFieldParser.TimeFormat.hhmm, ":") & " as enqTime, Enquiry.enqName, Enquiry.enqContactPerson, " _
                     & " Enquiry.enqAddress,Enquiry.enqTelephone, Enquiry.enqMoblie, Enquiry.enqEmail, Enquiry.enqWebsite, " _
                     & "Enquiry.enqRefferredBy, " _
                     & " Enquiry.enqAttendedBy,Enquiry.enqAmount,Enquiry.enqRemarks, " _
                     & " Enquiry.enqNextFupDate," & _
                     ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as NextFollowupTime , " _
                     & " Enquiry.enqNextFupRemarks, " _
                     & "[Customer Type].usrcName as customertype, " _
                     & "Region.usrcName as region, " _
                     & "Source.usrcName as source,  " _
                     & " Priority.usrcName as priority, " _
                     & "Stage.usrcName as [Stage] , " _
                     & "LeadType.usrcName AS [Lead Type], " _
                     & "Enquiry.enqClosureDate AS [Tentative Closure Date], " _
                     & "emp.empName AS [Assigned To] , " _
                     & " Enquiry.cusID, Customer.cusName, Team.tName, Enquiry.tID  FROM ((((((((Enquiry " _
                     & "LEFT JOIN usrChild AS [Customer Type] ON Enquiry.enqCustType_usrcID = [Customer Type].usrcID) " _
                     & " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID)  " _
                     & "LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID)  " _
                     & "LEFT JOIN usrChild AS Stage ON Enquiry.enqStage_usrcID = stage.usrcID)  " _
                     & "LEFT JOIN Customer ON Enquiry.cusID = Customer.cusID)  " _
                     & "LEFT JOIN usrChild AS Priority ON Enquiry.enqPriority_usrcID = Priority.usrcID) " _
                     & "LEFT JOIN usrChild AS LeadType ON Enquiry.enqType_usrcID = LeadType.usrcID)  " _
                     & "LEFT JOIN Employee AS emp ON Enquiry.empID = emp.empID)  LEFT JOIN Team ON Team.tID= Enquiry.tID " _
                     & "WHERE enqId =  " & wl_enqID

            ' FillStatement returns a new table, which replaces the empty one created above.
            odt_temp = clsDataStore.Access.FillStatement(ls_Sql)

            'Unique ID for Contact Person (Enq No)- Get the Primary Value from Master Table & Display In a TexBox
            If IsDBNull(odt_temp.Rows(0).Item("enqId")) Then
                ' A null key shows the placeholder "auto" instead of a number.
                txtEnquiryNo.Text = "auto"
            Else
                txtEnquiryNo.Text = odt_temp.Rows(0).Item("enqId")
            End If

            ' Date and time have no DBNull check. A null here raises a cast error, which stops the
            ' retrieval at this point and goes to the Catch.
            txtEnqDate.Text = odt_temp.Rows(0).Item("enqDate")

            txtEnqTime.Text = odt_temp.Rows(0).Item("enqTime")
            ' OrElse short-circuits, so a DBNull cusID is never compared with 0. Null and 0 both
            ' mean no linked customer. In that case the customer picture is hidden and its Tag is
            ' cleared; otherwise the Tag carries the customer name.
            If IsDBNull(odt_temp.Rows(0).Item("cusID")) OrElse odt_temp.Rows(0).Item("cusID") = 0 Then
                ll_CustomerID = 0
                picCustomer.Visible = False
                picCustomer.Tag = ""

            Else
                ll_CustomerID = odt_temp.Rows(0).Item("cusID")
                ls_CustomerName = odt_temp.Rows(0).Item("cusName")
                picCustomer.Visible = True
                picCustomer.Tag = ls_CustomerName
            End If

            ' When the name is null, only txtName is cleared. lblTitleName keeps whatever text it
            ' had before.
            If IsDBNull(odt_temp.Rows(0).Item("enqName")) Then
                txtName.Text = ""
            Else
                txtName.Text = odt_temp.Rows(0).Item("enqName")
                lblTitleName.Text = odt_temp.Rows(0).Item("enqName")

            End If

            If IsDBNull(odt_temp.Rows(0).Item("enqAddress")) Then
                txtAddress.Text = ""
            Else
                txtAddress.Text = odt_temp.Rows(0).Item("enqAddress")

            End If

            If IsDBNull(odt_temp.Rows(0).Item("enqTelephone")) Then
                txtTelNo.Text = ""
            Else
                txtTelNo.Text = odt_temp.Rows(0).Item("enqTelephone")

            End If

            If IsDBNull(odt_temp.Rows(0).Item("enqMoblie")) Then
                txtMobileNo.Text = ""
            Else
                txtMobileNo.Text = odt_temp.Rows(0).Item("enqMoblie")

            End If

            If IsDBNull(odt_temp.Rows(0).Item("enqEmail")) Then
                txtEmailId.Text = ""
            Else
                txtEmailId.Text = odt_temp.Rows(0).Item("enqEmail")

            End If

            If IsDBNull(odt_temp.Rows(0).Item("enqWebsite")) Then
                txtWebsite.Text = ""
            Else
                txtWebsite.Text = odt_temp.Rows(0).Item("enqWebsite")

            End If

            ' The customer type, region, source and priority values come from the usrChild aliases
            ' in the query, so a missing lookup shows as an empty box.
            If IsDBNull(odt_temp.Rows(0).Item("customertype")) Then
                txtCustomerType.Text = ""
            Else
                txtCustomerType.Text = odt_temp.Rows(0).Item("customertype")

            End If

            If IsDBNull(odt_temp.Rows(0).Item("region")) Then
                txtEnqRegion.Text = ""
            Else
                txtEnqRegion.Text = odt_temp.Rows(0).Item("region")

            End If

            If IsDBNull(odt_temp.Rows(0).Item("Source")) Then
                txtSource.Text = ""
            Else
                txtSource.Text = odt_temp.Rows(0).Item("Source")

            End If

            If IsDBNull(odt_temp.Rows(0).Item("Priority")) Then
                txtPriority.Text = ""
            Else
                txtPriority.Text = odt_temp.Rows(0).Item("Priority")

            End If

            If IsDBNull(odt_temp.Rows(0).Item("enqRefferredBy")) Then
                txtReferredBy.Text = ""
            Else
                txtReferredBy.Text = odt_temp.Rows(0).Item("enqRefferredBy")

            End If

            If IsDBNull(odt_temp.Rows(0).Item("enqRemarks")) Then
                txtRemarks.Text = ""
            Else
                txtRemarks.Text = odt_temp.Rows(0).Item("enqRemarks")

            End If

            ' The region, mobile, name, telephone and email values are written a second time into
            ' another set of text boxes below. Both sets always show the same data.
            If IsDBNull(odt_temp.Rows(0).Item("region")) Then
                txtRegion.Text = ""
            Else
                txtRegion.Text = odt_temp.Rows(0).Item("region")

            End If

            If IsDBNull(odt_temp.Rows(0).Item("enqMoblie")) Then
                txtMobile.Text = ""
            Else
                txtMobile.Text = odt_temp.Rows(0).Item("enqMoblie")

            End If

            If IsDBNull(odt_temp.Rows(0).Item("enqName")) Then
                txtEnqName.Text = ""
            Else
                txtEnqName.Text = odt_temp.Rows(0).Item("enqName")

            End If

            If IsDBNull(odt_temp.Rows(0).Item("enqTelephone")) Then
                txtEnqTeleNo.Text = ""
            Else
                txtEnqTeleNo.Text = odt_temp.Rows(0).Item("enqTelephone")

            End If

            If IsDBNull(odt_temp.Rows(0).Item("enqEmail")) Then
                txtEnqEmailid.Text = ""
            Else
                txtEnqEmailid.Text = odt_temp.Rows(0).Item("enqEmail")

            End If

            ' Contact person goes into two boxes and is cleared from both when null.
            If IsDBNull(odt_temp.Rows(0).Item("enqContactPerson")) Then
                txtEnqContact.Text = ""
                txtContactPerson.Text = ""

            Else
                txtEnqContact.Text = odt_temp.Rows(0).Item("enqContactPerson")
                txtContactPerson.Text = odt_temp.Rows(0).Item("enqContactPerson")

            End If

            If IsDBNull(odt_temp.Rows(0).Item("enqAttendedBy")) Then
                txtAttendedBy.Text = ""
            Else
                txtAttendedBy.Text = odt_temp.Rows(0).Item("enqAttendedBy")

            End If

            ' Row.IsNull and IsDBNull on the item give the same result; both forms are used in
            ' this routine.
            If odt_temp.Rows(0).IsNull("enqNextFupDate") Then
                txtNextFollowupDate.Text = ""
            Else
                txtNextFollowupDate.Text = odt_temp.Rows(0).Item("enqNextFupDate")

            End If

            If IsDBNull(odt_temp.Rows(0).Item("NextFollowupTime")) Then
                txtNextFollowupTime.Text = ""
            Else
                txtNextFollowupTime.Text = odt_temp.Rows(0).Item("NextFollowupTime")

            End If

            If IsDBNull(odt_temp.Rows(0).Item("enqNextFupRemarks")) Then
                txtNextFollowupRemarks.Text = ""
            Else
                txtNextFollowupRemarks.Text = odt_temp.Rows(0).Item("enqNextFupRemarks")

            End If

            If IsDBNull(odt_temp.Rows(0).Item("Stage")) Then
                txtEnqStage.Text = ""
            Else
                txtEnqStage.Text = odt_temp.Rows(0).Item("Stage")

            End If

            If IsDBNull(odt_temp.Rows(0).Item("Lead Type")) Then
                txtEnqType.Text = ""
            Else
                txtEnqType.Text = odt_temp.Rows(0).Item("Lead Type")

            End If

            ' When an employee is assigned and the edition is 5, the team is appended in
            ' parentheses. For example, employee E in team T displays as "E (T)", and wl_teamID
            ' takes that row's tID. With no team, only the employee shows and wl_teamID becomes 0.
            ' In other editions, or when no one is assigned, wl_teamID is left unchanged.
            If IsDBNull(odt_temp.Rows(0).Item("Assigned To")) Then
                txtAssignedTo.Text = ""
            Else
                If lg_Edition = 5 Then
                    If IsDBNull(odt_temp.Rows(0).Item("tName")) Then
                        txtAssignedTo.Text = odt_temp.Rows(0).Item("Assigned To")
                        wl_teamID = 0
                    Else
                        txtAssignedTo.Text = odt_temp.Rows(0).Item("Assigned To") & " (" & odt_temp.Rows(0).Item("tNAme") & ")"
                        wl_teamID = odt_temp.Rows(0).Item("tID")
                    End If
                Else
                    txtAssignedTo.Text = odt_temp.Rows(0).Item("Assigned To")
                End If


            End If

            If odt_temp.Rows(0).IsNull("Tentative Closure Date") Then
                TxtTentClosureDate.Text = ""
            Else
                TxtTentClosureDate.Text = odt_temp.Rows(0).Item("Tentative Closure Date")

            End If

            ' A null amount shows 0, matching the default set during Load.
            If IsDBNull(odt_temp.Rows(0).Item("enqAmount")) Then
                txtAmount.Text = 0
            Else
                txtAmount.Text = odt_temp.Rows(0).Item("enqAmount")

            End If

            ' Contacts are filled into the shared wodt_ContactDetail. The grid is bound and
            ' restyled only when rows exist; otherwise it keeps any earlier binding.
            ls_Sql = " SELECT lc.lConID,enq.enqID,lc.lConName,lc.lConDesignation,lc.lConMobile, " _
            & " lc.lConTelephone,lc.lConEmailID,lc.lConAddress FROM (LeadContact lc " _
            & " LEFT JOIN Enquiry enq ON lc.enqID=enq.enqID) WHERE lc.enqID =" & wl_enqID
            clsDataStore.Access.FillStatement(ls_Sql, wodt_ContactDetail)
            If wodt_ContactDetail.Rows.Count > 0 Then
                grdContact.DataSource = wodt_ContactDetail
                wp_AddTableStylesToContacts()
            End If

            ls_Sql = "SELECT Followup.fupID AS fupid, Followup.enqID AS enqid, Followup.fupDate AS fupdate," _
             & ClsFieldParser.FormatTimeField("Followup.fupTime", ClsFieldParser.TimeFormat.hhmm, ":") _
             & " AS fupTime, Followup.fupType_usrcID AS fupType_usrcID,  usrChild.usrcName AS fuptype_name, " _
             & "Followup.fupRemarks AS fupRemarks,  Followup.fupNextDate AS fupnextdate," _
             & ClsFieldParser.FormatTimeField("Followup.fupNextTime", ClsFieldParser.TimeFormat.hhmm, ":") _
             & " AS fupnexttime,  Enquiry.enqIsReminderNeeded AS enqIsReminderNeeded, " _
             & " Enquiry.enqRemindBefore_syscID AS enqRemindBefore_syscID, Enquiry.enqRemindOn, Employee.empName, " _
             & " Followup.fupNextRemarks AS fupnextremarks FROM ((Followup LEFT JOIN usrChild ON " _
             & "Followup.fupType_usrcID = usrChild.usrcID) " _
             & " LEFT JOIN Enquiry ON Followup.enqID = Enquiry.enqID)  LEFT JOIN Employee ON Followup.empID = Employee.empID " _
             & " WHERE Followup.enqID =" & wl_enqID


            ' The follow-up table is filled here but not bound in this routine. Its time columns
            ' use the same hh:mm formatting as the header query.
            clsDataStore.Access.FillStatement(ls_Sql, wodt_FollowUpDetail)

            ls_Sql = Nothing

            ' This is an implicit inner join through the WHERE clause, so only products that still
            ' exist in Product are listed. The list shows the Prodname column of the returned
            ' table.
            ls_Sql = "Select Product.Prodname FROM Product, EnquiryProduct WHERE Product.prodid = EnquiryProduct.Prodid AND EnquiryProduct.Enqid =" & wl_enqID
            lstProdEnquiry.DataSource = clsDataStore.Access.FillStatement(ls_Sql)
            lstProdEnquiry.DisplayMember = "Prodname"

            ' The LEFT JOIN to Usrchild keeps attachments whose document type is unset. After
            ' binding, wp_AddTableStyles is run again and the first column, eaID, is hidden.
            ls_Sql = "SELECT eaID, enqID, eaDate, eaFileName, eaType_UsrcID, uc.usrcName AS [Document Type], eaRemarks, eaFileSize FROM EnquiryAttachment LEFT JOIN Usrchild AS uc ON uc.usrcID=EnquiryAttachment.eaType_usrcID  WHERE EnqID =" & wl_enqID
            clsDataStore.Access.FillStatement(ls_Sql, wodt_FollowUpAttachment)
            If wodt_FollowUpAttachment.Rows.Count > 0 Then
                grdAttachment.DataSource = wodt_FollowUpAttachment

                wp_AddTableStyles()
                grdAttachment.Columns.Item(0).Visible = False
            End If

            ' FTP entries follow the same pattern as attachments: fill the shared table, bind only
            ' when rows exist, restyle and hide the ID column.
            ls_Sql = "SELECT efID,enqID,efDate,efFileName,efType_UsrcID, uc.usrcName AS [Document Type],efRemarks, efFileSize FROM EnquiryFTP LEFT JOIN Usrchild AS uc ON uc.usrcID=EnquiryFTP.efType_usrcID  WHERE EnqID =" & wl_enqID
            clsDataStore.Access.FillStatement(ls_Sql, wodt_FollowupFTP)
            If wodt_FollowupFTP.Rows.Count > 0 Then
                grdFTP.DataSource = wodt_FollowupFTP

                wp_AddTableStyles()
                grdFTP.Columns.Item(0).Visible = False
            End If

            ' Links have no lookup join, so the type appears only as its raw ID column.
            ls_Sql = "SELECT elID,enqID,elFilePath,elFileName,elDate,elType_UsrcID,elRemarks FROM EnquiryLink WHERE EnqID =" & wl_enqID
            clsDataStore.Access.FillStatement(ls_Sql, wodt_FollowupLink)
            If wodt_FollowupLink.Rows.Count > 0 Then
                grdFollowupLink.DataSource = wodt_FollowupLink

                wp_AddTableStyles()
                grdFollowupLink.Columns.Item(0).Visible = False
            End If

            ' The column order here (four IDs, then name, brand, model, quantity, rate, amount,
            ' description) is the order wp_AddTableStylesToProduct relies on, because it addresses
            ' columns by position.
            ls_Sql = "SELECT EnquiryProduct.epID, EnquiryProduct.enqID, EnquiryProduct.prodID, EnquiryProduct.bndID, " _
            & " Product.prodName AS [Product Name], Brand.bndName AS [Brand], EnquiryProduct.epModel AS [Model], " _
            & "EnquiryProduct.epQuantity AS [Quantity], EnquiryProduct.epRate AS [Rate], " _
            & "EnquiryProduct.epAmount AS [Amount], EnquiryProduct.epDescription  " _
            & "FROM (EnquiryProduct LEFT JOIN Product ON Product.prodID = EnquiryProduct.prodID)" _
                     & " LEFT JOIN Brand ON Brand.bndID = EnquiryProduct.bndID" _
                     & " WHERE EnquiryProduct.enqID=" & wl_enqID

            clsDataStore.Access.FillStatement(ls_Sql, wodt_ProductDetail)
            If wodt_ProductDetail.Rows.Count > 0 Then
                grdProductDetails.DataSource = wodt_ProductDetail
                wp_AddTableStylesToProduct()
            End If

            ' The column aliases match the schema-only query in Load, so the styles applied there
            ' still fit once rows arrive.
            ls_Sql = "SELECT QuotationHeader.qhID AS [QID], QuotationHeader.qhNo AS [Quotation No]," _
            & "QuotationHeader.qhDate AS [Date], QuotationHeader.qhNetAmount AS [Amount] FROM QuotationHeader" _
             & " WHERE QuotationHeader.enqID = " & wl_enqID

            ' This fills the same table that Load already bound. The grid is rebound and restyled
            ' only when the enquiry has quotations.
            clsDataStore.Access.FillStatement(ls_Sql, wodt_Quotation)
            If wodt_Quotation.Rows.Count > 0 Then
                grdQuotation.DataSource = wodt_Quotation
                wp_AddTableStylesQuotation()

            End If

            ' When the checkbox is ticked, next date, next time and employee name are shown. Next
            ' remarks stay hidden in both branches.
            If chkShowNextDetail.Checked = True Then
                With grdFollowUp
                    .Columns("fupNextDate").Visible = True
                    .Columns("fupNextTime").Visible = True
                    .Columns("fupNextRemarks").Visible = False
                    .Columns("empName").Visible = True
                End With
            Else
                With grdFollowUp
                    .Columns("fupNextDate").Visible = False
                    .Columns("fupNextTime").Visible = False
                    .Columns("fupNextRemarks").Visible = False
                    .Columns("empName").Visible = False
                End With
            End If

            If lg_Edition = 5 Then
                wp_TotalCount()

            End If

            ' The cursor is reset here only on success. On an error, the Load handler resets it
            ' after its own Try.
            Me.Cursor = Cursors.Arrow

            ls_Sql = Nothing

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Styles the product grid by column index: 0 to 3 are hidden IDs, 4 is the product name, 5 is
    ''' brand, 6 is model, 7 to 9 are right-aligned numbers, and 10 is the description. Load calls
    ''' it before retrieval and wp_Retrieve calls it again after binding, so the grid must already
    ''' have at least eleven columns each time.
    ''' </summary>
    Private Sub wp_AddTableStylesToProduct()
        Try
            grdProductDetails.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Regular, GraphicsUnit.Point)
            With grdProductDetails
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(4).HeaderText = "Product Name"
                .Columns(4).ReadOnly = True
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).Width = 250
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                ' Brand is visible only in editions 4, 5 and 7; every other edition hides it.
                If lg_Edition = 5 Or lg_Edition = 7 Or lg_Edition = 4 Then

                    .Columns(5).HeaderText = "Brand"
                    .Columns(5).Width = 250
                    .Columns(5).Resizable = DataGridViewTriState.True
                    .Columns(5).ReadOnly = True
                    .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                Else
                    .Columns(5).Visible = False
                End If

                ' Model is hidden only in editions 1 and 2 and shown in all others, so edition 3,
                ' for example, shows model but not brand.
                If lg_Edition = 1 Or lg_Edition = 2 Then
                    .Columns(6).Visible = False
                Else
                    .Columns(6).HeaderText = "Model"
                    .Columns(6).ReadOnly = True
                    .Columns(6).Resizable = DataGridViewTriState.True
                    .Columns(6).Width = 250
                    .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                End If


                ' Quantity, rate and amount are right-aligned at 120 pixels each, so their numbers
                ' line up in a column.
                .Columns(7).HeaderText = "Quantity"
                .Columns(7).ReadOnly = True
                .Columns(7).Resizable = DataGridViewTriState.True
                .Columns(7).Width = 120
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(8).HeaderText = "Rate"
                .Columns(8).ReadOnly = True
                .Columns(8).Resizable = DataGridViewTriState.True
                .Columns(8).Width = 120
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(9).HeaderText = "Amount"
                .Columns(9).ReadOnly = True
                .Columns(9).Resizable = DataGridViewTriState.True
                .Columns(9).Width = 120
                .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(10).HeaderText = "Description"
                .Columns(10).ReadOnly = True
                .Columns(10).Resizable = DataGridViewTriState.True
                .Columns(10).Width = 240
                .Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With
        Catch ex As Exception
            ' Errors here are reported but not rethrown, so a styling failure does not stop the
            ' Load handler.
            MsgBox(ex.Message(), MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

End Class
