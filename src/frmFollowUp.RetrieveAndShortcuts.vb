' Shows one enquiry, selected by wl_enqID, across the form's text boxes and its grids for
' contacts, follow-ups, products, attachments, uploaded files, links and quotations. It also sets
' the form title from CallingFrm and maps keyboard shortcuts onto the form's buttons and tab
' menus. wp_FillByRemind is the reminder entry point: it fills grdEnquiry with the reminded lead,
' copies ll_RemindEnqID into wl_enqID and then calls wp_Retrieve. wp_Retrieve clears the form and
' then runs a series of queries, all keyed on wl_enqID; several of them fill form-level tables
' such as dt_FollowUpDetail in place. Each routine catches its own exceptions and shows them in a
' message box, so failures do not reach the caller.
Partial Public Class frmFollowUp
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "ITransaction Interface"

    ''' <summary>
    ''' Reads wl_enqID, which must already hold the enquiry to show; it is concatenated as a numeric
    ''' literal into every WHERE clause below. The main query supplies every text box, and the later
    ''' queries feed the grids and the product list.
    ''' </summary>
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

        Try


            Dim ll_cusId As Long
            Dim ls_cusName As String
            Dim ls_sql As String
            Dim rsData As New DataTable
            ' Clears first so that no value from a previously shown enquiry survives in a control
            ' that the queries below do not overwrite.
            wp_Clear()

            Me.Cursor = Cursors.WaitCursor


            ' Every lookup column comes from usrChild, joined once per role under its own alias
            ' (Customer Type, Region, Source, Stage, Priority, LeadType). LEFT JOINs keep the
            ' enquiry row when a lookup, customer or employee is missing, and the name simply
            ' comes back as DBNull. The nested parentheses are the form Access SQL expects when
            ' several joins are chained. Both time columns pass through
            ' ClsFieldParser.FormatTimeField with the hhmm format and a colon separator.
            ls_sql = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as enqTime, Enquiry.enqName, " & _
            "Enquiry.enqContactPerson, " & _
            " Enquiry.enqAddress,Enquiry.enqTelephone, Enquiry.enqMoblie, Enquiry.enqEmail, Enquiry.enqWebsite, " & _
            "Enquiry.enqRefferredBy, " & _
            " Enquiry.enqAttendedBy,Enquiry.enqAmount,Enquiry.enqRemarks, " & _
            " Enquiry.enqNextFupDate," & ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as NextFollowupTime , " & _
            " Enquiry.enqNextFupRemarks, [Customer Type].usrcName as customertype, Region.usrcName as region," & _
            " Source.usrcName as source,  " & _
            " Priority.usrcName as priority, Stage.usrcName as [Stage] ," & _
            " LeadType.usrcName AS [Lead Type], Enquiry.enqClosureDate AS [Tentative Closure Date]," & _
            " emp.empName AS [Assigned To] , " & _
            " Enquiry.cusID, Customer.cusName" & _
            " FROM (((((((Enquiry LEFT JOIN usrChild AS [Customer Type] ON Enquiry.enqCustType_usrcID = [Customer Type].usrcID) " & _
            " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) " & _
            " LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID) " & _
            " LEFT JOIN usrChild AS Stage ON Enquiry.enqStage_usrcID = stage.usrcID) " & _
            " LEFT JOIN Customer ON Enquiry.cusID = Customer.cusID) " & _
            " LEFT JOIN usrChild AS Priority ON Enquiry.enqPriority_usrcID = Priority.usrcID)" & _
            " LEFT JOIN usrChild AS LeadType ON Enquiry.enqType_usrcID = LeadType.usrcID) " & _
            " LEFT JOIN Employee AS emp ON Enquiry.empID = emp.empID " & _
            " WHERE enqId =  " & wl_enqID

            ' Only the first row is read from here on, and every field below comes from it.
            rsData = clsDataStore.Access.FillStatement(ls_sql)

            ' A null enqId is shown as the text "auto" instead of a number.
            If IsDBNull(rsData.Rows(0)("enqId")) Then
                Me.txtEnquiryNo.Text = "auto"
            Else
                Me.txtEnquiryNo.Text = rsData.Rows(0)("enqId")
            End If
            txtEnqDate.Text = rsData.Rows(0)("enqDate")
            txtEnqTime.Text = rsData.Rows(0)("enqTime")
            ' A null cusID and a cusID of 0 are both treated as no linked customer, which hides
            ' picCustomer. Otherwise the picture is shown and its Tag holds the customer's name.
            If IsDBNull(rsData.Rows(0)("cusID")) OrElse rsData.Rows(0)("cusID") = 0 Then
                ll_cusId = 0
                Me.picCustomer.Visible = False
                Me.picCustomer.Tag = ""
            Else
                ll_cusId = rsData.Rows(0)("cusID")
                ls_cusName = rsData.Rows(0)("cusName")
                Me.picCustomer.Visible = True
                Me.picCustomer.Tag = ls_cusName

            End If
            ' Each nullable column follows the same pattern: DBNull becomes an empty string, and
            ' any other value is assigned to Text through an implicit conversion.
            If IsDBNull(rsData.Rows(0)("enqName")) Then
                Me.txtName.Text = ""
            Else
                Me.txtName.Text = rsData.Rows(0)("enqName")
            End If
            If IsDBNull(rsData.Rows(0)("enqAddress")) Then
                Me.txtAddress.Text = ""
            Else
                Me.txtAddress.Text = rsData.Rows(0)("enqAddress")
            End If
            If IsDBNull(rsData.Rows(0)("enqTelephone")) Then
                Me.txtTelNo.Text = ""
            Else
                Me.txtTelNo.Text = rsData.Rows(0)("enqTelephone")
            End If
            If IsDBNull(rsData.Rows(0)("enqMoblie")) Then
                Me.txtMobileNo.Text = ""
            Else
                Me.txtMobileNo.Text = rsData.Rows(0)("enqMoblie")
            End If
            If IsDBNull(rsData.Rows(0)("enqEmail")) Then
                Me.txtEmailId.Text = ""
            Else
                Me.txtEmailId.Text = rsData.Rows(0)("enqEmail")
            End If
            If IsDBNull(rsData.Rows(0)("enqWebsite")) Then
                Me.txtWebsite.Text = ""
            Else
                Me.txtWebsite.Text = rsData.Rows(0)("enqWebsite")
            End If

            If IsDBNull(rsData.Rows(0)("customertype")) Then
                Me.txtCustomerType.Text = ""
            Else
                Me.txtCustomerType.Text = rsData.Rows(0)("customertype")
            End If

            If IsDBNull(rsData.Rows(0)("region")) Then
                Me.txtEnqRegion.Text = ""
            Else
                Me.txtEnqRegion.Text = rsData.Rows(0)("region")
            End If

            If IsDBNull(rsData.Rows(0)("Source")) Then
                Me.txtSource.Text = ""
            Else
                Me.txtSource.Text = rsData.Rows(0)("Source")
            End If

            If IsDBNull(rsData.Rows(0)("Priority")) Then
                Me.txtPriority.Text = ""
            Else
                Me.txtPriority.Text = rsData.Rows(0)("Priority")
            End If
            If IsDBNull(rsData.Rows(0)("enqRefferredBy")) Then
                Me.txtReferredBy.Text = ""
            Else
                Me.txtReferredBy.Text = rsData.Rows(0)("enqRefferredBy")
            End If

            If IsDBNull(rsData.Rows(0)("enqRemarks")) Then
                Me.txtRemarks.Text = ""
            Else
                Me.txtRemarks.Text = rsData.Rows(0)("enqRemarks")
            End If

            ' The region, mobile, name, telephone and email columns shown above are copied again
            ' into a second set of text boxes, so both sets always show the same values.
            If IsDBNull(rsData.Rows(0)("region")) Then
                Me.txtRegion.Text = ""
            Else
                Me.txtRegion.Text = rsData.Rows(0)("region")
            End If

            If IsDBNull(rsData.Rows(0)("enqMoblie")) Then
                Me.txtMobile.Text = ""
            Else
                Me.txtMobile.Text = rsData.Rows(0)("enqMoblie")
            End If

            If IsDBNull(rsData.Rows(0)("enqName")) Then
                Me.txtEnqName.Text = ""
            Else
                Me.txtEnqName.Text = rsData.Rows(0)("enqName")
            End If

            If IsDBNull(rsData.Rows(0)("enqTelephone")) Then
                Me.txtEnqTeleNo.Text = ""
            Else
                Me.txtEnqTeleNo.Text = rsData.Rows(0)("enqTelephone")
            End If

            If IsDBNull(rsData.Rows(0)("enqEmail")) Then
                Me.txtEnqEmailid.Text = ""
            Else
                Me.txtEnqEmailid.Text = rsData.Rows(0)("enqEmail")
            End If
            ' The contact person fills two boxes, and both are emptied together when the column is
            ' null.
            If IsDBNull(rsData.Rows(0)("enqContactPerson")) Then
                Me.txtEnqContact.Text = ""
                Me.txtContactPerson.Text = ""
            Else
                Me.txtEnqContact.Text = rsData.Rows(0)("enqContactPerson")
                Me.txtContactPerson.Text = rsData.Rows(0)("enqContactPerson")
            End If
            If IsDBNull(rsData.Rows(0)("enqAttendedBy")) Then
                Me.txtAttendedBy.Text = ""
            Else
                Me.txtAttendedBy.Text = rsData.Rows(0)("enqAttendedBy")
            End If
            ' DataRow.IsNull gives the same test as the IsDBNull checks used elsewhere in this
            ' method.
            If rsData.Rows(0).IsNull("enqNextFupDate") Then
                txtNextFollowupDate.Text = ""
            Else
                txtNextFollowupDate.Text = rsData.Rows(0)("enqNextFupDate")
            End If
            If IsDBNull(rsData.Rows(0)("NextFollowupTime")) Then
                txtNextFollowupTime.Text = ""
            Else
                txtNextFollowupTime.Text = rsData.Rows(0)("NextFollowupTime")
            End If
            If IsDBNull(rsData.Rows(0)("enqNextFupRemarks")) Then
                txtNextFollowupRemarks.Text = ""
            Else
                txtNextFollowupRemarks.Text = rsData.Rows(0)("enqNextFupRemarks")
            End If

            If IsDBNull(rsData.Rows(0)("Stage")) Then
                txtEnqStage.Text = ""
            Else
                txtEnqStage.Text = rsData.Rows(0)("Stage")
            End If

            If IsDBNull(rsData.Rows(0)("Lead Type")) Then
                txtEnqType.Text = ""
            Else
                txtEnqType.Text = rsData.Rows(0)("Lead Type")
            End If
            ' Assigned To is the employee name from the emp join, so it is empty when empID
            ' matches no Employee row.
            If IsDBNull(rsData.Rows(0)("Assigned To")) Then
                txtAssignedTo.Text = ""
            Else
                txtAssignedTo.Text = rsData.Rows(0)("Assigned To")
            End If

            If rsData.Rows(0).IsNull("Tentative Closure Date") Then
                Me.TxtTentClosureDate.Text = ""
            Else
                Me.TxtTentClosureDate.Text = rsData.Rows(0)("Tentative Closure Date")
            End If

            'Filling the Lead Contacts
            ls_sql = " SELECT enq.enqID,lc.lConID,lc.lConName,lc.lConDesignation,lc.lConMobile, " _
            & " lc.lConTelephone,lc.lConEmailID,lc.lConAddress FROM (LeadContact lc " _
            & " LEFT JOIN Enquiry enq ON lc.enqID=enq.enqID) WHERE lc.enqID =" & wl_enqID
            ' The contact grid gets a new DataTable on every call, which replaces whatever it was
            ' bound to before.
            grdContact.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            '----------------------------------------------------------

            'This is Followup detail table and the followups in which single enquiry is the 
            'rows of the single followup table created above
            ls_sql = "SELECT Followup.fupID AS fupid, Followup.enqID AS enqid, Followup.fupDate AS fupdate," & ClsFieldParser.FormatTimeField("Followup.fupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS fupTime, " & _
            " Followup.fupType_usrcID AS fupType_usrcID,  usrChild.usrcName AS fuptype_name, Followup.fupRemarks AS fupRemarks, " & _
            " Followup.fupNextDate AS fupnextdate," & ClsFieldParser.FormatTimeField("Followup.fupNextTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS fupnexttime,  Followup.fupNextRemarks AS fupnextremarks, " & _
            " Enquiry.enqIsReminderNeeded AS enqIsReminderNeeded, " & _
            " Enquiry.enqRemindBefore_syscID AS enqRemindBefore_syscID, Enquiry.enqRemindOn, Employee.empName" & _
            " FROM ((Followup LEFT JOIN usrChild ON Followup.fupType_usrcID = usrChild.usrcID)  " & _
            " LEFT JOIN Enquiry ON Followup.enqID = Enquiry.enqID) " & _
            " LEFT JOIN Employee ON Followup.empID = Employee.empID " & _
            " WHERE Followup.enqID =" & wl_enqID

            ' This overload fills the form-level dt_FollowUpDetail rather than returning a table.
            ' grdFollowUp is not given a DataSource in this method.
            clsDataStore.Access.FillStatement(ls_sql, dt_FollowUpDetail)
            ls_sql = Nothing
            ' The comma join with the prodid condition in WHERE behaves as an inner join, so only
            ' products that exist in Product are listed.
            ls_sql = "Select Product.Prodname FROM Product, EnquiryProduct WHERE Product.prodid = EnquiryProduct.Prodid AND EnquiryProduct.Enqid =" & wl_enqID

            lstProdEnquiry.DataSource = clsDataStore.Access.FillStatement(ls_sql)

            ' The list box shows only Prodname from each bound row.
            lstProdEnquiry.DisplayMember = "Prodname"

            ls_sql = "SELECT eaID,enqID,eaFileName,eaDate,eaType_UsrcID,eaRemarks FROM EnquiryAttachment WHERE EnqID =" & wl_enqID
            clsDataStore.Access.FillStatement(ls_sql, dt_FollowUpAttachment)
            ' The attachment grid is bound and styled only when rows exist. Column 0 is eaID, the
            ' first selected column, and it is hidden.
            If dt_FollowUpAttachment.Rows.Count > 0 Then
                grdAttachment.DataSource = dt_FollowUpAttachment
                wp_AddTableStyles()
                grdAttachment.Columns(0).Visible = False

            End If
            '11-10-2010
            ' select the multiple upload files data to display
            ls_sql = "SELECT efID,enqID,efFileName,efDate,efType_UsrcID,efRemarks FROM EnquiryFTP WHERE EnqID =" & wl_enqID
            ' This works the same way as the attachment grid, but for EnquiryFTP; column 0 is efID
            ' and is hidden.
            clsDataStore.Access.FillStatement(ls_sql, dt_FollowupFTP)

            If dt_FollowupFTP.Rows.Count > 0 Then
                grdFTP.DataSource = dt_FollowupFTP
                wp_AddTableStyles()
                grdFTP.Columns(0).Visible = False

            End If
            ' 11-11-2010
            ls_sql = "SELECT elID,enqID,elFilePath,elFileName,elDate,elType_UsrcID,elRemarks FROM EnquiryLink WHERE EnqID =" & wl_enqID
            ' This works the same way for EnquiryLink; column 0 is elID and is hidden.
            clsDataStore.Access.FillStatement(ls_sql, dt_FollowupLink)

            If dt_FollowupLink.Rows.Count > 0 Then
                grdFollowupLink.DataSource = dt_FollowupLink
                wp_AddTableStyles()
                grdFollowupLink.Columns(0).Visible = False

            End If


            '11-08-2008
            'select the product details
            ls_sql = "SELECT Product.prodName AS [Product Name], EnquiryProduct.epQuantity AS [Quantity], " & _
            " EnquiryProduct.epRate AS [Rate], EnquiryProduct.epAmount AS [Amount] " & _
            "FROM Product INNER JOIN EnquiryProduct ON Product.prodID = EnquiryProduct.prodID " & _
            "WHERE EnquiryProduct.enqID=" & wl_enqID
            ' The bracketed aliases become the grid's column headers. The inner join leaves out
            ' EnquiryProduct rows whose product is missing.
            clsDataStore.Access.FillStatement(ls_sql, dt_ProductDetail)

            If dt_ProductDetail.Rows.Count > 0 Then
                grdProductDetails.DataSource = dt_ProductDetail
                wp_AddTableStylesToProduct()
            End If

            ls_sql = "SELECT QuotationHeader.qhID AS [Quotation No],QuotationHeader.qhDate AS [Date], " & _
            "QuotationHeader.qhNetAmount AS [Amount] " & _
            "FROM QuotationHeader " & _
            "WHERE QuotationHeader.enqID = " & wl_enqID


            ' Quotation rows are filled into odt_Quotation and bound only when at least one
            ' exists.
            clsDataStore.Access.FillStatement(ls_sql, odt_Quotation)

            If odt_Quotation.Rows.Count > 0 Then
                grdQuotation.DataSource = odt_Quotation
                wp_AddTableStylesQuotation()
            End If
            ''22-12-2010

            If IsDBNull(rsData.Rows(0)("enqAmount")) Then
                ' A null enqAmount is shown as 0 rather than an empty box.
                txtAmount.Text = 0
            Else
                txtAmount.Text = rsData.Rows(0)("enqAmount")
            End If
            ' Columns 9, 10, 11 and 15 of grdFollowUp are shown or hidden by position. Adding,
            ' removing or reordering grid columns changes which columns this checkbox controls.
            If chkShowNextDetail.Checked = True Then
                With grdFollowUp
                    .Columns(9).Visible = True
                    .Columns(10).Visible = True
                    .Columns(11).Visible = True
                    .Columns(15).Visible = True

                End With
            Else
                With grdFollowUp
                    .Columns(9).Visible = False
                    .Columns(10).Visible = False
                    .Columns(11).Visible = False
                    .Columns(15).Visible = False

                End With
            End If

            ' The arrow cursor is restored on the success path here, and in the Catch below, so
            ' the wait cursor never stays after an error.
            Me.Cursor = Cursors.Arrow
            ls_sql = Nothing
        Catch Err As Exception
            Me.Cursor = Cursors.Arrow
            MsgBox(Err.Message, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "QuotationTracker")
        End Try

    End Sub


    ''' <summary>
    ''' Shows in grdEnquiry the single lead held in ll_RemindEnqID, but only if it is assigned to
    ''' the current employee (ObjectForm.gl_EmpID). It then loads that lead's details into the form.
    ''' </summary>
    Public Sub wp_FillByRemind()
        Try
            Dim ls_sql As String
            ' When lg_Edition is 5, Team is joined and tName is returned. Otherwise an empty
            ' literal column named Team takes its place, so the result's column name differs
            ' between the two branches.
            If lg_Edition = 5 Then

                ls_sql = " SELECT Enquiry.enqNextFupDate AS [Followup Due Date]," & _
                ClsFieldParser.FieldIsNull("Enquiry.enqNextFupRemarks", "") & _
                " as [Followup Details]," & _
                " Enquiry.enqName as [Name],Enquiry.enqContactPerson," & _
                " Enquiry.enqMoblie, Enquiry.enqTelephone, " & _
                " Enquiry.enqEmail,Enquiry.enqAmount,Enquiry.enqID as [Lead No]," & _
                " Enquiry.enqDate as [Lead Date], Enquiry.enqAddress as [Address]," & _
                ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":") & _
                " as [Next Followup Time], Team.tName, Employee.empName AS [Assigned To], Enquiry.enqType_usrcID,Enquiry.enqClosureDate" & _
                " FROM (Enquiry " & _
                " LEFT JOIN Employee ON Employee.empID = Enquiry.empID) " & _
                " LEFT JOIN Team ON Team.tID=Enquiry.tID" & _
                " WHERE (Enquiry.enqID=" & ll_RemindEnqID & ")" & _
                " AND Enquiry.Empid = " & ObjectForm.gl_EmpID & _
                " ORDER BY Enquiry.EnqId DESC"

            Else
                ls_sql = " SELECT Enquiry.enqNextFupDate AS [Followup Due Date]," & _
                ClsFieldParser.FieldIsNull("Enquiry.enqNextFupRemarks", "") & _
                " as [Followup Details]," & _
                " Enquiry.enqName as [Name],Enquiry.enqContactPerson," & _
                " Enquiry.enqMoblie, Enquiry.enqTelephone, " & _
                " Enquiry.enqEmail,Enquiry.enqAmount,Enquiry.enqID as [Lead No]," & _
                " Enquiry.enqDate as [Lead Date], Enquiry.enqAddress as [Address]," & _
                 ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":") & _
                " as [Next Followup Time], '' AS Team, Employee.empName AS [Assigned To], Enquiry.enqType_usrcID,Enquiry.enqClosureDate" & _
                " FROM Enquiry " & _
                " LEFT JOIN Employee ON Employee.empID = Enquiry.empID " & _
                " WHERE (Enquiry.enqID=" & ll_RemindEnqID & ")" & _
                " AND Enquiry.Empid = " & ObjectForm.gl_EmpID & _
                " ORDER BY Enquiry.EnqId DESC"


            End If
            ' ClearSelection leaves no grid row highlighted after rebinding. If the lead belongs
            ' to another employee, the grid is simply empty.
            grdEnquiry.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            grdEnquiry.ClearSelection()
            ls_sql = Nothing

            ' This assignment must come before wp_Retrieve, which reads wl_enqID. The details load
            ' even when grdEnquiry received no row.
            wl_enqID = ll_RemindEnqID



            '03-06-2010
            wp_Retrieve()

        Catch Err As Exception
            MsgBox(Err.Message, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "QuotationTracker")
        End Try

    End Sub


#End Region


#Region " Change Set Description: SET FORM NAME MY FOLLOWUP ON CLIENT SIZED CHANGE "

    'Date of Analysis  : April 27, 2010
    'Date of Change    : April 27, 2010
    'Request Pending   : None
    'Change Request No.:  868
    'Brief Description:: set form name 'My Followup' on client size changed

    Private Sub frmFollowUp_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged

        ' Runs on every client-size change, which resets the form title each time.
        Me.Cursor = Cursors.WaitCursor

        ' 12-05-2010
        Dim ls_CallingFrm As String = ""

        Try

            ' Maps CallingFrm to a title. Any other value leaves ls_CallingFrm empty, and that
            ' empty string is passed to gp_SetFormTitle.
            Select Case CallingFrm
                Case "My"
                    ls_CallingFrm = "My Followup"
                Case "Coordinator"
                    ls_CallingFrm = "Coordinator Followup"
                Case "Team"
                    ls_CallingFrm = "Team Followup"
                Case "Organization"
                    ls_CallingFrm = "Organization Followup"

            End Select
            BasCommon.gp_SetFormTitle(Me, ls_CallingFrm)

        Catch Err As Exception
            MsgBox(Err.Message, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "QuotationTracker")
        End Try

        ' This sits outside the Try, so the cursor is restored whether or not an exception was
        ' shown.
        Me.Cursor = Cursors.Arrow


    End Sub

#End Region

#Region " Change Set Description: ADD KEY DOWN EVENT TO THE FORM AND RELEVANT SHORTCUT KEYS "

    'Date of Analysis  : June 01, 2010
    'Date of Change    : June 01, 2010
    'Request Pending   : None
    'Change Request No.: 944
    'Brief Description:: Add Key down event to the form and relevant shortcut keys

    Private Sub frmFollowUp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' A form-level KeyDown sees keys pressed inside child controls only when the form's
        ' KeyPreview is on.
        Try
            If e.KeyValue = Keys.Escape Then 'Close form 

                ' MsgBox returns a MsgBoxResult, stored here as a Long and compared with vbYes.
                ' Any answer other than Yes leaves the form open.
                Dim ll_promptResult As Long = MsgBox("Do you wish to close the window ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "QuotationTracker")

                If ll_promptResult = vbYes Then
                    wp_Close()
                End If
            End If
            ' KeyData includes every modifier, so Ctrl+N matches Keys.Control Or Keys.N but
            ' Ctrl+Shift+N matches no Case and does nothing.
            If e.Control Then    ' When Control key is pressed...

                Select Case e.KeyData
                    Case Keys.Control Or Keys.N    ' New(Add) 
                        ' Each shortcut acts only when its button is both enabled and visible, so
                        ' a shortcut can never do what the button itself currently cannot. Exit
                        ' Sub in the Else branch has the same effect as doing nothing.
                        If Me.btnFollowupAdd.Enabled = True And Me.btnFollowupAdd.Visible = True Then
                            wp_AddFollowupDetail()
                        Else
                            Exit Sub
                        End If
                    Case Keys.Control Or Keys.E    ' Edit
                        If Me.btnFollowUpEdit.Enabled = True And Me.btnFollowUpEdit.Visible = True Then
                            wp_EditFollowupDetail()
                        Else
                            Exit Sub
                        End If
                    Case Keys.Control Or Keys.R   'Refresh()
                        If Me.btnRefreshFUP.Enabled = True And Me.btnRefreshFUP.Visible = True Then
                            wp_Refresh()
                        Else
                            Exit Sub
                        End If
                    Case Keys.Control Or Keys.F  'Show Search Panel
                        If Me.btnShowSearch.Enabled = True And Me.btnShowSearch.Visible = True Then
                            wp_ShowSearch()
                        Else
                            Exit Sub
                        End If
                    ' Both the numeric-keypad plus key and the main-keyboard plus key open the
                    ' menu belonging to the selected tab. Each menu is positioned 10 by 15 pixels
                    ' from that tab's menu button.
                    Case Keys.Control Or Keys.Add, Keys.Control Or Keys.Oemplus  'Show the menu of the selected tab
                        Dim tabKey As String
                        tabKey = utcFollowup.SelectedTab.Key
                        ' Tab keys are compared exactly. FUAttachment and FUAttachments differ
                        ' only by a trailing s and open different menus, and any other tab does
                        ' nothing.
                        If tabKey = "FUFupDetails" Then
                            If Me.btnmnuFupDetails.Enabled = True And Me.btnmnuFupDetails.Visible = True Then
                                Me.ContextMenuFollowupDetail.Show(Me.btnmnuFupDetails, 10, 15)
                            End If
                        ElseIf tabKey = "FUAttachment" Then
                            If Me.btnmnuFupAttachment.Enabled = True And Me.btnmnuFupAttachment.Visible = True Then
                                Me.ContextMenuAttachment.Show(Me.btnmnuFupAttachment, 10, 15)
                            End If
                        ElseIf tabKey = "FUAttachments" Then
                            If Me.btnmnuCmsAttachemntS.Enabled = True And Me.btnmnuCmsAttachemntS.Visible = True Then
                                Me.cmsFTP.Show(Me.btnmnuCmsAttachemntS, 10, 15)
                            End If
                        ElseIf tabKey = "FUQuotation" Then
                            If Me.btnmnuQuotation.Enabled = True And Me.btnmnuQuotation.Visible = True Then
                                Me.cmsQuotation.Show(Me.btnmnuQuotation, 10, 15)
                            End If
                        End If
                End Select
            End If
        Catch err As Exception
            MsgBox(err.Message, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "QuotationTracker")
        End Try
    End Sub

#End Region

End Class
