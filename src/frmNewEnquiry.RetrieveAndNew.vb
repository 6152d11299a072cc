' Loads one enquiry (lead) record into this form, or resets the form for a new entry. wp_Retrieve
' builds a query for the row whose enqID equals wl_enqID. When lg_Edition is 5 it narrows that
' query by CallingFrm and the wl_Title_ IDs. It copies the row field by field into text boxes,
' combos and date pickers, then refills the product, attachment, link, FTP and lead contact tables
' for the same wl_enqID. When no row matches, it shows a message and hands off to wp_New, which
' clears the form. Both methods read and write shared form fields such as wl_enqID, wl_cusID and
' wl_teamID, and both catch exceptions and show them in a message box instead of raising them.
Imports Infragistics.Win.UltraWinGrid
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmNewEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Retrieve"
    ''' <summary>
    ''' Fills the whole form from the database for the enquiry number already held in wl_enqID, so
    ''' callers must set wl_enqID before calling this.
    ''' </summary>
    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        ' The wait cursor is reset to the arrow after the Try block. Because every exception is
        ' caught inside, that reset runs on success and on failure alike.
        Me.Cursor = Cursors.WaitCursor

        Try
            Dim odt_Temp As New DataTable, ls_sql As String
            Dim ls_DBValue As String

            ls_sql = "SELECT Enquiry.enqID, Enquiry.enqDate, Enquiry.enqTime, Enquiry.enqSource_usrcID, Source.usrcName AS Source, " & _
                     " Enquiry.enqPriority_usrcID, Priority.usrcName AS Priority, Enquiry.enqRefferredBy, Enquiry.enqRemarks, Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAddress, " & _
                     " Enquiry.enqTelephone, Enquiry.enqMoblie, Enquiry.enqEmail, Enquiry.enqWebsite, Enquiry.enqAmount, Enquiry.cusID, Enquiry.enqCustType_usrcID, " & _
                     " Enquiry.enqRegion_usrcID, Enquiry.enqAttendedBy, Status.syscName AS [Status],Enquiry.empID, Enquiry.enqStage_usrcID,enqType_usrcID,enqClosureDate, Enquiry.tID " & _
                     " FROM ((((Enquiry LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID) LEFT JOIN usrChild AS Priority ON Enquiry.enqPriority_usrcID = Priority.usrcID) LEFT JOIN sysChild AS Status ON Enquiry.enqStatus_syscID = Status.syscID) LEFT JOIN usrChild AS LeadStage ON Enquiry.enqStage_usrcID = LeadStage.usrcID) LEFT JOIN Employee ON Enquiry.empID = Employee.empID" & _
                     " WHERE Enquiry.enqID=" & wl_enqID & ""
            ' In edition 5 the WHERE clause gains extra filters chosen by CallingFrm. Example: for
            ' "Team" with wl_Title_TeamID 3 and wl_Title_empID 0, it appends " AND Enquiry.tID
            ' =3". With wl_Title_empID 7 it also appends " AND Enquiry.empID=7". Any CallingFrm
            ' value not listed adds no filter.
            If lg_Edition = 5 Then
                Select Case CallingFrm
                    Case "My"
                        ls_sql = ls_sql & " AND Enquiry.empID =" & wl_Title_empID
                    Case "Coordinator"
                        ls_sql = ls_sql & " AND Enquiry.empID =" & wl_Title_empID
                    Case "Team"
                        If wl_Title_empID = 0 Then
                            ls_sql = ls_sql & " AND Enquiry.tID =" & wl_Title_TeamID
                        Else
                            ls_sql = ls_sql & " AND Enquiry.tID =" & wl_Title_TeamID
                            ls_sql = ls_sql & " AND Enquiry.empID=" & wl_Title_empID
                        End If
                    Case "Organization"
                        ' For "Organization", both title IDs at -1 leaves the query unfiltered.
                        ' Otherwise the filtering follows the same team/employee rule as the
                        ' "Team" case.
                        If wl_Title_empID = -1 And wl_Title_TeamID = -1 Then
                            ls_sql = ls_sql & ""
                        Else
                            If wl_Title_empID = 0 Then
                                ls_sql = ls_sql & " AND Enquiry.tID =" & wl_Title_TeamID
                            Else
                                ls_sql = ls_sql & " AND Enquiry.tID =" & wl_Title_TeamID
                                ls_sql = ls_sql & " AND Enquiry.empID=" & wl_Title_empID
                            End If
                        End If
                End Select
            Else
                ' Outside edition 5, only the "My" caller restricts the lead to wl_Title_empID.
                If CallingFrm = "My" Then ls_sql = ls_sql & " AND Enquiry.empID =" & wl_Title_empID
            End If

            ' Rows(0) is read only when the filtered query returned at least one row. An empty
            ' result takes the not-found branch further down.
            odt_Temp = clsDataStore.Access.FillStatement(ls_sql)
            If odt_Temp.Rows.Count > 0 Then
                'from the temporary dataset to this form
                If IsDBNull(odt_Temp.Rows(0)("enqId")) Then
                    txtEnquiryNo.Text = "auto"
                Else
                    txtEnquiryNo.Text = odt_Temp.Rows(0)("enqId")
                End If

                ' enqDate and enqTime are assigned without a DBNull check. A null in either column
                ' raises an exception, the Catch handles it, and the remaining fields are left
                ' unloaded.
                dtpEnqDate.Value = odt_Temp.Rows(0)("enqDate")
                dtpEnqTime.Value = odt_Temp.Rows(0)("enqTime")

                ' Each optional text column follows the same pattern: DBNull becomes an empty
                ' string, and any other value is shown as stored.
                If IsDBNull(odt_Temp.Rows(0)("enqName")) Then
                    txtName.Text = ""
                Else
                    txtName.Text = odt_Temp.Rows(0)("enqName")
                End If

                If IsDBNull(odt_Temp.Rows(0)("enqContactPerson")) Then
                    txtContactPerson.Text = ""
                Else
                    txtContactPerson.Text = odt_Temp.Rows(0)("enqContactPerson")
                End If

                If IsDBNull(odt_Temp.Rows(0)("enqAddress")) Then
                    txtAddress.Text = ""
                Else
                    txtAddress.Text = odt_Temp.Rows(0)("enqAddress")
                End If

                If IsDBNull(odt_Temp.Rows(0)("enqTelephone")) Then
                    txtTelNo.Text = ""
                Else
                    txtTelNo.Text = odt_Temp.Rows(0)("enqTelephone")
                End If

                If IsDBNull(odt_Temp.Rows(0)("enqMoblie")) Then
                    txtMobileNo.Text = ""
                Else
                    txtMobileNo.Text = odt_Temp.Rows(0)("enqMoblie")
                End If

                If IsDBNull(odt_Temp.Rows(0)("enqEmail")) Then
                    txtEmailId.Text = ""
                Else
                    txtEmailId.Text = odt_Temp.Rows(0)("enqEmail")
                End If

                If IsDBNull(odt_Temp.Rows(0)("enqWebsite")) Then
                    txtWebsite.Text = ""
                Else
                    txtWebsite.Text = odt_Temp.Rows(0)("enqWebsite")
                End If

                ' Lookup columns are applied through the wp_SetCbo helpers. A null source or
                ' priority sets SelectedValue to -1, while the other combos below use 0 for a
                ' null.
                If IsDBNull(odt_Temp.Rows(0)("enqSource_usrcID")) Then
                    cboSource.SelectedValue = -1
                Else
                    wp_SetCboSource(odt_Temp.Rows(0)("enqSource_usrcID"))
                End If

                If IsDBNull(odt_Temp.Rows(0)("enqPriority_usrcID")) Then
                    cboPriority.SelectedValue = -1
                Else
                    wp_SetCboPriority(odt_Temp.Rows(0)("enqPriority_usrcID"))
                End If

                If IsDBNull(odt_Temp.Rows(0)("enqRefferredBy")) Then
                    txtReferredBy.Text = ""
                Else
                    txtReferredBy.Text = odt_Temp.Rows(0)("enqRefferredBy")
                End If

                If IsDBNull(odt_Temp.Rows(0)("enqRemarks")) Then
                    txtRemarks.Text = ""
                Else
                    txtRemarks.Text = odt_Temp.Rows(0)("enqRemarks")
                End If
                If lg_Edition = 5 Then
                    ' Shows how many characters the remarks use against their limit. For example,
                    ' 120 characters with MaxLength 500 displays "120/500".
                    lblNotesCount.Text = txtRemarks.Text.Length & "/" & txtRemarks.MaxLength
                End If
                ' OrElse short-circuits, so the comparison with 0 is never attempted on a DBNull
                ' value. Either a null or a 0 clears wl_cusID and hides the customer picture.
                If IsDBNull(odt_Temp.Rows(0)("cusID")) OrElse (odt_Temp.Rows(0)("cusID")) = 0 Then
                    wl_cusID = 0
                    picCustomer.Visible = False
                    picCustomer.Tag = ""
                Else
                    wl_cusID = odt_Temp.Rows(0)("cusid")
                    ' For a linked customer, the customer name is fetched separately and stored in
                    ' picCustomer.Tag instead of being shown as text.
                    ls_sql = "SELECT cusName FROM Customer WHERE cusID=" & wl_cusID
                    ls_DBValue = clsDataStore.Access.GetSingleValue(ls_sql)
                    picCustomer.Visible = True
                    picCustomer.Tag = ls_DBValue
                End If

                If IsDBNull(odt_Temp.Rows(0)("enqCustType_usrcID")) Then
                    cboCustType.SelectedValue = 0
                Else
                    wp_SetCboType(odt_Temp.Rows(0)("enqCustType_usrcID"))
                End If

                If IsDBNull(odt_Temp.Rows(0)("enqRegion_usrcID")) Then
                    cboRegion.SelectedValue = 0
                Else
                    wp_SetCboRegion(odt_Temp.Rows(0)("enqRegion_usrcID"))
                End If


                If IsDBNull(odt_Temp.Rows(0)("enqAttendedBy")) Then
                    txtAttendedBy.Text = ""
                Else
                    txtAttendedBy.Text = odt_Temp.Rows(0)("enqAttendedBy")
                End If

                ' A missing status is displayed as "Open". In edition 5 that also hides the
                ' closure image and label.
                If IsDBNull(odt_Temp.Rows(0)("status")) Then
                    txtStatus.Text = "Open"

                    If lg_Edition = 5 Then
                        pbClosure.Visible = False
                        lblClosureStatus.Visible = False
                    End If
                Else
                    txtStatus.Text = odt_Temp.Rows(0)("status")

                    ' Closed leads show their status beside an image. Only "Won", "Lost" and
                    ' "Cancel" change the image; any other non-Open status updates the label but
                    ' leaves whatever image was there before.
                    If lg_Edition = 5 And txtStatus.Text <> "Open" Then
                        pbClosure.Visible = True
                        lblClosureStatus.Visible = True
                        lblClosureStatus.Text = txtStatus.Text
                        If lblClosureStatus.Text = "Won" Then
                            pbClosure.Image = My.Resources.wWon2018
                        ElseIf lblClosureStatus.Text = "Lost" Then
                            pbClosure.Image = My.Resources.wLost2018
                        ElseIf lblClosureStatus.Text = "Cancel" Then
                            pbClosure.Image = My.Resources.wCanel2018
                        End If


                    End If
                End If

                ' The Won menu items are enabled only when the status text is exactly "Won", and
                ' they are disabled for every other status.
                If txtStatus.Text = "Won" Then
                    tsmiWon.Enabled = True
                    tsmiWonPlainPaper.Enabled = True
                    tsmiWonLetterHead.Enabled = True
                Else
                    tsmiWon.Enabled = False
                    tsmiWonPlainPaper.Enabled = False
                    tsmiWonLetterHead.Enabled = False
                End If

                If IsDBNull(odt_Temp.Rows(0)("empID")) Then
                    cboEmpAssignedTo.SelectedValue = 0
                Else
                    wp_SetCboAssignedTo(odt_Temp.Rows(0)("empID"))
                End If
                ' The assigned-to combo is locked after loading. The refresh buttons set further
                ' down copy the enabled state of their combos.
                cboEmpAssignedTo.Enabled = False

                If IsDBNull(odt_Temp.Rows(0)("enqStage_usrcID")) Then
                    cboEnqStage.SelectedValue = 0
                Else
                    wp_SetCboEnqStage(odt_Temp.Rows(0)("enqStage_usrcID"))
                End If

                ' A null amount is shown as 0; any other value is shown as its string form.
                If IsDBNull(odt_Temp.Rows(0)("enqAmount")) Then
                    txtTotalAmount.Text = 0
                Else
                    txtTotalAmount.Text = odt_Temp.Rows(0)("enqAmount").ToString()
                End If

                If IsDBNull(odt_Temp.Rows(0)("enqType_usrcID")) Then
                    cboEnqType.SelectedValue = 0
                Else
                    wp_SetCboEnqType(odt_Temp.Rows(0)("enqType_usrcID"))
                End If

                ' The picker's Checked flag records whether a closure date exists. With no date,
                ' it shows today's date but stays unchecked.
                If IsDBNull(odt_Temp.Rows(0)("enqClosureDate")) Then
                    dtpClosureDate.Value = Today
                    dtpClosureDate.Checked = False
                Else
                    dtpClosureDate.Value = odt_Temp.Rows(0)("enqClosureDate")
                    dtpClosureDate.Checked = True
                End If

                ' The team is loaded only in edition 5. wl_teamID is kept equal to the team in the
                ' record, or 0 when none is set.
                If lg_Edition = 5 Then
                    If IsDBNull(odt_Temp.Rows(0)("tID")) Then
                        cboTeam.SelectedValue = 0
                        wl_teamID = 0
                    Else
                        wp_SetCbo_Team(odt_Temp.Rows(0)("tID"))
                        wl_teamID = odt_Temp.Rows(0)("tID")
                    End If
                    cboTeam.Enabled = False
                End If


                '-----Enquiry Product Details------
                ls_sql = " SELECT EnquiryProduct.EPID as EPID,EnquiryProduct.prodID as ProdID, Product.prodName as ProdName, EnquiryProduct.bndID as bndID, Brand.bndName as bndName, EnquiryProduct.epModel, " & _
                        " EnquiryProduct.epQuantity as qty,EnquiryProduct.epRate as rate,EnquiryProduct.epAmount as amount, EnquiryProduct.epDescription as epDescription " & _
                        " FROM (EnquiryProduct LEFT JOIN Product ON Product.prodID = EnquiryProduct.prodID) " & _
                        " LEFT JOIN Brand ON Brand.bndID = EnquiryProduct.bndID " & _
                        " WHERE EnquiryProduct.enqID=" & wl_enqID
                ' The product table is cleared before filling so rows from a previously loaded
                ' enquiry do not stay in the grid.
                dt_EnqProdDetail.Clear()
                clsDataStore.Access.FillStatement(ls_sql, dt_EnqProdDetail)
                ' EPDetailStaticID is hidden each time products are loaded.
                grdProductDetail.Columns("EPDetailStaticID").Visible = False

                '-----Enquiry Attachement Grid------
                ls_sql = "SELECT eaID,enqID,eaDate, eaFileName, eaType_usrcID, uc.usrcName AS [Document Type], eaRemarks, eaFilesize " & _
                         " FROM EnquiryAttachment LEFT JOIN Usrchild AS uc ON uc.usrcID=EnquiryAttachment.eaType_usrcID " & _
                         " WHERE enqID = " & wl_enqID
                clsDataStore.Access.FillStatement(ls_sql, odt_EnqAttachment)
                ' The first column of the attachment grid is hidden only when there is at least
                ' one attachment row.
                If odt_EnqAttachment.Rows.Count > 0 Then
                    grdAttachment.Columns(0).Visible = False
                End If

                '------Enquiry Link Grid-------
                ls_sql = "SELECT elID,enqID,elFileName,elFilePath,elDate,elType_usrcID,elRemarks " & _
                         " FROM EnquiryLink WHERE enqID = " & wl_enqID
                clsDataStore.Access.FillStatement(ls_sql, odt_EnqLink)
                ' The same rule applies to the link grid: its first column is hidden only when
                ' links exist.
                If odt_EnqLink.Rows.Count > 0 Then
                    grdLink.Columns(0).Visible = False
                End If


                '------------Enquiry FTP Grid--------
                ls_sql = "SELECT efID,enqID,efDate,efFileName, efType_usrcID, uc.usrcName AS [Document Type], efRemarks,efFilesize " & _
                         " FROM EnquiryFTP LEFT JOIN Usrchild AS uc ON uc.usrcID=EnquiryFTP.efType_usrcID " & _
                         " WHERE enqID = " & wl_enqID
                clsDataStore.Access.FillStatement(ls_sql, odt_EnqFTP)
                ' The FTP grid follows the same rule, hiding its first column only when FTP rows
                ' exist.
                If odt_EnqFTP.Rows.Count > 0 Then
                    grdFTP.Columns(0).Visible = False
                End If


                ' Adds up the product line amounts for this enquiry. Because of the INNER JOIN,
                ' only lines whose product exists in Product are counted.
                ls_sql = " SELECT sum( EnquiryProduct.epAmount) as amount" & _
                        " FROM Product INNER JOIN EnquiryProduct ON Product.prodID = EnquiryProduct.prodID" & _
                        " WHERE EnquiryProduct.enqID =" & wl_enqID
                txtAmount.Text = clsDataStore.Access.GetSingleValue(ls_sql).ToString()

                '-----Enquiry Lead Contact Details------
                ls_sql = " SELECT c.lConID,c.enqID,c.lConName,c.lConDesignation, c.lConMobile," & _
                        "c.lConTelephone,c.lConEmailID, c.lConAddress,0 AS IsDeleted" & _
                       " From LeadContact c LEFT JOIN Enquiry e ON e.enqID=c.enqID" & _
                       " WHERE c.enqID= " & wl_enqID
                ' The lead contacts query adds a constant IsDeleted column of 0 to every row. The
                ' table is cleared, refilled and then bound to grdLeadContact.
                wodt_LeadContactDetail.Clear()
                clsDataStore.Access.FillStatement(ls_sql, wodt_LeadContactDetail)

                grdLeadContact.DataSource = wodt_LeadContactDetail

                ' After this step txtAmount holds the stored enqAmount of the enquiry, or 0 when
                ' that column is null.
                If IsDBNull(odt_Temp.Rows(0)("enqAmount")) Then
                    txtAmount.Text = 0
                Else
                    txtAmount.Text = odt_Temp.Rows(0)("enqAmount").ToString()
                End If

                ' Clears any validation error markers left on the required fields from earlier
                ' editing.
                ErrNewEnquiry.SetError(txtName, "")
                ErrNewEnquiry.SetError(cboCustType, "")
                ErrNewEnquiry.SetError(cboRegion, "")
                btnRefreshEmployee.Enabled = cboEmpAssignedTo.Enabled
                btnRefreshTeam.Enabled = cboTeam.Enabled
                ' In edition 5 the Notify tab is hidden for an existing lead; wp_New makes it
                ' visible again. wp_TotalCount runs after every field has been filled.
                If lg_Edition = 5 Then
                    utcNewEnquiry.Tabs.Item("Notify").Visible = False
                    wp_TotalCount()
                End If
            Else
                ' The not-found message depends on the same CallingFrm filter that shaped the
                ' query. It tells the user the lead may exist but be outside their view.
                If lg_Edition = 5 Then
                    Select Case CallingFrm
                        Case "My"
                            MsgBox("Lead No. " & wl_enqID & vbNewLine & "Does not Exist!" & vbNewLine & "       Or " + vbNewLine + "Lead is not assigned to you.", MsgBoxStyle.Information, "QuotationTracker")
                        Case "Coordinator"
                            MsgBox("Lead No. " & wl_enqID & vbNewLine & "Does not Exist!" & vbNewLine & "       Or " + vbNewLine + "Lead is not assigned to selected employee.", MsgBoxStyle.Information, "QuotationTracker")
                        Case "Team"
                            MsgBox("Lead No. " & wl_enqID & vbNewLine & "Does not Exist!" & vbNewLine & "      Or " + vbNewLine + "You do not have necessary rights to view lead information.", MsgBoxStyle.Information, "QuotationTracker")
                        Case "Organization"
                            If wl_Title_empID = -1 And wl_Title_TeamID = -1 Then
                                MsgBox("Lead No. Does not Exist!", MsgBoxStyle.Information, "QuotationTracker")
                            Else
                                MsgBox("Lead No. " & wl_enqID & vbNewLine & "Does not Exist!" & vbNewLine & "       Or " + vbNewLine + "You do not have necessary rights to view lead information.", MsgBoxStyle.Information, "QuotationTracker")
                            End If
                    End Select
                Else
                    ' Outside edition 5 only "My" gets the assignment wording; every other caller
                    ' gets the plain not-found message.
                    If CallingFrm = "My" Then
                        MsgBox("Lead No. " & wl_enqID & vbNewLine & "Does not Exist!" & vbNewLine & "       Or " + vbNewLine + "Lead is not assigned to you.", MsgBoxStyle.Information, "QuotationTracker")
                    Else
                        MsgBox("Lead No. Does not Exist!", MsgBoxStyle.Information, "QuotationTracker")
                    End If
                End If
                ' Resets the form and passes along the number currently in txtEnquiryNo, converted
                ' to Long. wp_New then puts that number back in the box.
                Call wp_New(CLng(txtEnquiryNo.Text))
            End If

        Catch ex As Exception
            ' Any failure while loading, including a conversion or database error, ends up here.
            ' The fields set before the failure keep their new values.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

    ''' <summary>
    ''' Starts a blank enquiry. wp_New catches its own exceptions, so this outer handler is a second
    ''' layer of protection.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            Call wp_New()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Resets the form for a new enquiry. wl_enqID becomes 0 and the number box shows "auto", which
    ''' is the same text wp_Retrieve shows when enqId is null.
    ''' </summary>
    Private Sub wp_New(Optional ByVal EnquiryNumber As Long = 0)
        Try
            wl_enqID = 0
            txtEnquiryNo.Text = "auto"
            ' Fields are cleared first, then the grid selection is dropped and the attended-by
            ' value is filled in again.
            Call wp_Clear()
            grdNewEnquiry.ClearSelection()
            Call wp_GetAttendedBy()

            ' The details tab is selected before focusing txtName, so the focus lands on a visible
            ' control.
            utcNewEnquiry.Tabs.Item("EHEnquiryDetails").Selected = True
            grdProductDetail.Columns(0).Visible = False
            txtName.Focus()
            If lg_Edition = 5 Then
                utcNewEnquiry.Tabs.Item("Notify").Visible = True
            End If
            ' The team list is filled for every new entry. Assigned-to rights are loaded only for
            ' the "Team" and "Organization" callers.
            Call wp_Fill_Team_Common()
            If CallingFrm = "Team" Or CallingFrm = "Organization" Then
                Call wp_GetProfileRights_AssignedTo()
            End If

            wp_DisableRefreshButton()
            ' With the default EnquiryNumber of 0 the box keeps "auto". Otherwise the number is
            ' shown and selected. For example, when wp_Retrieve cannot find lead 45, the box shows
            ' 45 highlighted so the user can type another number over it.
            If EnquiryNumber <> 0 Then
                txtEnquiryNo.Text = EnquiryNumber
                txtEnquiryNo.SelectAll()
            End If
        Catch ex As Exception
            ' Errors during the reset are shown to the user and not raised further. The form may
            ' then be only partly cleared.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub


End Class
