' Clears, sets up and views the data of the enquiry history form. wp_GiveHeaderName fills each
' form-level DataTable with a query that returns no rows, binds it to its grid and styles the
' columns. wp_Clear later empties those same tables and text boxes between enquiries. The viewer
' routines read the current row's "File Name" or "File Path" cell, which exist only because of the
' column aliases chosen in wp_GiveHeaderName, and open the file directly or through the attachment
' objects keyed by wl_enqID. wp_SetIcon and wp_SetBackColor set the toolbar icon, title and
' colours, with lg_Edition = 5 adding team handling to the reassignment grid and the title. Every
' routine catches its own exceptions and shows them in a message box captioned "QuotationTracker".
Partial Public Class frmEnquiryHistory
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Styles the seven product columns by position, so their order must match the product SELECT
    ''' in wp_GiveHeaderName: Product Name, Brand, Model, Quantity, Rate, Amount, Description. Every
    ''' column is read-only, and Quantity, Rate and Amount (indexes 3 to 5) are right-aligned as
    ''' numbers. An index beyond the grid's column count raises an exception, which the Catch turns
    ''' into a message box.
    ''' </summary>
    Private Sub wp_AddTableStylesToProduct()
        Try
            grdProductDetails.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)
            With grdProductDetails
                .Columns(0).HeaderText = "Product Name"
                .Columns(0).ReadOnly = True
                .Columns(0).Resizable = DataGridViewTriState.True
                .Columns(0).Width = 150
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(1).HeaderText = "Brand"
                .Columns(1).ReadOnly = True
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).Width = 150
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(2).HeaderText = "Model"
                .Columns(2).ReadOnly = True
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).Width = 170
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(3).HeaderText = "Quantity"
                .Columns(3).ReadOnly = True
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).Width = 150
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(4).HeaderText = "Rate"
                .Columns(4).ReadOnly = True
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).Width = 150
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(5).HeaderText = "Amount"
                .Columns(5).ReadOnly = True
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).Width = 180
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(6).HeaderText = "Description"
                .Columns(6).ReadOnly = True
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).Width = 180
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Hides columns 0 and 1 (enqID and lConID from the lead-contact query), which keeps them in
    ''' the row data without showing them, and labels the remaining six by position. The Catch does
    ''' not rethrow, so the wait cursor is reset after End Try even when styling fails.
    ''' </summary>
    Private Sub wp_AddTableStyleLeadContact()
        Me.Cursor = Cursors.WaitCursor
        Try
            grdLeadContacts.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)
            With grdLeadContacts
                .Columns(0).Visible = False
                .Columns(0).HeaderText = "enqID"
                .Columns(0).Width = 150
                .Columns(0).Resizable = DataGridViewTriState.True
                .Columns(0).ReadOnly = True
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(1).Visible = False
                .Columns(1).HeaderText = "lConID"
                .Columns(1).Width = 150
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(2).HeaderText = "Name"
                .Columns(2).Width = 150
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(3).HeaderText = "Designation"
                .Columns(3).Width = 150
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(4).HeaderText = "Mobile No"
                .Columns(4).Width = 150
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(5).HeaderText = "Telephone No"
                .Columns(5).Width = 150
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(6).HeaderText = "Email"
                .Columns(6).Width = 200
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(7).HeaderText = "Address"
                .Columns(7).Width = 510
                .Columns(7).Resizable = DataGridViewTriState.True
                .Columns(7).ReadOnly = True
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Resets the form between enquiries: empties every text box, hides the customer picture and
    ''' blanks its Tag, unbinds the product list and sets wl_QhID back to 0.
    ''' </summary>
    Private Sub wp_Clear()
        Try
            txtAddress.Text = ""
            txtAmount.Text = ""
            txtAmountPaid.Text = ""
            txtAttendedBy.Text = ""
            txtBankName.Text = ""
            txtChequeNo.Text = ""
            txtCustomerType.Text = ""
            txtEmailId.Text = ""
            txtEnqContact.Text = ""
            txtEnqDate.Text = ""
            txtEnqEmailid.Text = ""
            txtEnqName.Text = ""
            txtEnqTeleNo.Text = ""
            txtEnqTime.Text = ""
            txtEnquiryNo.Text = ""
            txtIncentive.Text = ""
            txtMobile.Text = ""
            txtMobileNo.Text = ""
            txtName.Text = ""
            txtNextFollowupDate.Text = ""
            txtNextFollowupRemarks.Text = ""
            txtNextFollowupTime.Text = ""
            txtOstatus.Text = ""
            txtPaymentdate.Text = ""
            txtPaymentRemarks.Text = ""
            txtPaymentType.Text = ""
            txtPriority.Text = ""
            picCustomer.Visible = False
            picCustomer.Tag = ""
            txtReason.Text = ""
            txtReferredBy.Text = ""
            txtRemarks.Text = ""
            txtSource.Text = ""
            txtStatusDate.Text = ""
            txtStatusRemarks.Text = ""
            txtTelNo.Text = ""
            txtTotalAmt.Text = ""
            txtWebsite.Text = ""
            txtMore_ContactPerson.Text = ""
            txtRegion.Text = ""
            txtTeam.Text = ""
            txtAssignedTo.Text = ""
            txtEnqRegion.Text = ""
            txtEnqStage.Text = ""
            lstProdEnquiry.DataSource = Nothing
            wl_QhID = 0
            ' DataTable.Clear removes only rows, so the columns built by wp_GiveHeaderName survive
            ' and the bound grids keep their headers and styles after a clear.
            dt_FollowUpAttachment.Clear()
            dt_FollowupLink.Clear()
            dt_ProductDetail.Clear()
            dt_OrderProductDetail.Clear()
            dt_FollowupDetails.Clear()
            dt_FollowupFTP.Clear()
            odt_Quotation.Clear()
            odt_ReAssign.Clear()
            wodt_LeadContacts.Clear()
            txtTentClosureDate.Text = ""
            txtEnqType.Text = ""

            ' wp_TotalCount is called only in edition 5.
            If lg_Edition = 5 Then
                wp_TotalCount()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Builds the column layout of each grid. Every query except the follow-up one ends in WHERE 1
    ''' &lt;&gt; 1, which is never true, so each table gets its column names and types from the
    ''' aliases but no rows. Those aliases are relied on by name elsewhere: the file viewers read
    ''' the "File Name" and "File Path" cells.
    ''' </summary>
    Private Sub wp_GiveHeaderName()
        Try
            Dim ls_SQL As String

            ls_SQL = "SELECT eaDate as [Date],eaFileName as [File Name], uc.usrcName AS [Document Type], eaRemarks as [Notes] "
            ls_SQL &= "FROM EnquiryAttachment LEFT JOIN UsrChild AS uc ON uc.usrcID=EnquiryAttachment.eaType_usrcID  WHERE 1 <> 1"
            ' With a DataTable argument, FillStatement fills the form-level table that the grid
            ' stays bound to. The follow-up grid below instead binds to the table that
            ' FillStatement returns.
            clsDataStore.Access.FillStatement(ls_SQL, dt_FollowUpAttachment)
            grdAttachment.DataSource = dt_FollowUpAttachment
            wp_AddTableStyleAttachment()

            ls_SQL = "SELECT efDate as [Date],efFileName as [File Name],uc.usrcName AS [Document Type], efRemarks as [Notes] "
            ls_SQL &= "FROM EnquiryFTP LEFT JOIN UsrChild AS uc ON uc.usrcID=EnquiryFTP.efType_usrcID  WHERE 1 <> 1"
            clsDataStore.Access.FillStatement(ls_SQL, dt_FollowupFTP)
            grdFTP.DataSource = dt_FollowupFTP
            wp_AddTableStyleAttachmentS()

            ls_SQL = "SELECT elDate As [File Date],elFilePath as [File Path],elFileName as [File Name],elRemarks as [Remarks] FROM EnquiryLink WHERE 1 <> 1"
            clsDataStore.Access.FillStatement(ls_SQL, dt_FollowupLink)
            grdFollowupLink.DataSource = dt_FollowupLink

            ' The product table is filled here but not bound to a grid. wp_AddTableStylesToProduct
            ' styles grdProductDetails by index, in the same column order as this SELECT.
            ls_SQL = "SELECT Product.prodName AS [Product Name], Brand.bndName As [Brand], EnquiryProduct.epModel As [Model],  EnquiryProduct.epQuantity AS [Quantity],  EnquiryProduct.epRate AS [Rate], EnquiryProduct.epAmount AS [Amount], EnquiryProduct.epDescription As [Description] FROM (Product INNER JOIN EnquiryProduct ON Product.prodID = EnquiryProduct.prodID) INNER JOIN Brand ON Brand.bndID = EnquiryProduct.bndID WHERE 1 <> 1"
            clsDataStore.Access.FillStatement(ls_SQL, dt_ProductDetail)
            wp_AddTableStylesToProduct()

            ls_SQL = "SELECT Product.prodName AS [Product Name], Brand.bndName As [Brand], OrderProduct.opModel As [Model],  OrderProduct.opQuantity AS [Quantity],  OrderProduct.opRate AS [Rate], OrderProduct.opAmount AS [Amount], OrderProduct.opDescription AS [Description] FROM (Product INNER JOIN OrderProduct ON Product.prodID = OrderProduct.prodID) INNER JOIN Brand ON Brand.bndID = OrderProduct.bndID WHERE 1 <> 1"
            clsDataStore.Access.FillStatement(ls_SQL, dt_OrderProductDetail)
            grdOrderProduct.DataSource = dt_OrderProductDetail
            wp_AddTableStyleStatus()

            ' Unlike the other queries, this one loads real rows: every follow-up whose enqID
            ' equals wl_enqID, with the value concatenated into the SQL. The LEFT JOINs keep a
            ' follow-up even when its type or employee has no match, leaving Type or Followed By
            ' empty. Both time fields go through ClsFieldParser.FormatTimeField with the hhmm
            ' format and a ":" separator.
            ls_SQL = "SELECT Followup.fupDate AS [Date]," & ClsFieldParser.FormatTimeField("Followup.fupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Time], usrChild.usrcName AS [Type], Followup.fupRemarks AS [Notes], Followup.fupNextDate AS [Next Date],"
            ls_SQL &= ClsFieldParser.FormatTimeField("Followup.fupNextTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Next Time],  Employee.empName AS [Followed By], Followup.fupNextRemarks AS [Followup History] "
            ls_SQL &= " FROM (Followup LEFT JOIN usrChild ON Followup.fupType_usrcID = usrChild.usrcID) LEFT JOIN Employee ON Followup.empID = Employee.empID WHERE enqID = " & wl_enqID
            grdFollowUp.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            wp_AddTblStyleFollowup()

            ls_SQL = "SELECT  QuotationHeader.qhID AS [QID], QuotationHeader.qhNo AS [Quotation No] ,QuotationHeader.qhDate AS [Date], QuotationHeader.qhNetAmount AS [Amount] FROM QuotationHeader WHERE 1 <> 1 "
            clsDataStore.Access.FillStatement(ls_SQL, odt_Quotation)
            grdQuotation.DataSource = odt_Quotation
            wp_AddTableStyleQuotation()

            ' Edition 5 joins Team twice, T1 for the source team and T2 for the target, to show
            ' team names. Other editions select '' under the same aliases, so odt_ReAssign has the
            ' same seven columns either way.
            If lg_Edition = 5 Then
                ls_SQL = "SELECT enqID AS [Lead No],erhDate AS [Date],E1.empName AS [From Employee],E2.empName AS [To Employee], T1.tName AS [From Team], T2.tName AS [To Team],erhReason As [Reason] " &
                    " FROM (((EnquiryReassignHistory LEFT JOIN Employee AS E1 ON EnquiryReassignHistory.empID_From = E1.empID) LEFT JOIN Employee AS E2 ON EnquiryReassignHistory.empID_To = E2.empID) LEFT JOIN Team AS T1 ON EnquiryReassignHistory.tID_From = T1.tID) LEFT JOIN Team AS T2 ON EnquiryReassignHistory.tID_To = T2.tID WHERE 1 <> 1"
            Else
                ls_SQL = "SELECT enqID AS [Lead No],erhDate AS [Date],E1.empName AS [From Employee],E2.empName AS [To Employee], '' AS [From Team], '' AS [To Team],erhReason As [Reason] " &
                    " FROM (EnquiryReassignHistory LEFT JOIN Employee AS E1 ON EnquiryReassignHistory.empID_From = E1.empID) LEFT JOIN Employee AS E2 ON EnquiryReassignHistory.empID_To = E2.empID WHERE 1 <> 1"
            End If
            clsDataStore.Access.FillStatement(ls_SQL, odt_ReAssign)
            grdReAssign.DataSource = odt_ReAssign
            wp_AddTableStyleReassign()

            ' Returns eight unaliased columns. wp_AddTableStyleLeadContact hides the first two
            ' (enqID, lConID) and labels the rest by index, so this column order must stay as it
            ' is.
            ls_SQL = " SELECT c.enqID,c.lConID,c.lConName,c.lConDesignation, " & _
                       "c.lConMobile,c.lConTelephone,c.lConEmailID, c.lConAddress " & _
                       "From LeadContact c LEFT JOIN Enquiry e ON e.enqID=c.enqID WHERE 1 <> 1 "
            clsDataStore.Access.FillStatement(ls_SQL, wodt_LeadContacts)
            grdLeadContacts.DataSource = wodt_LeadContacts
            wp_AddTableStyleLeadContact()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Opens the file whose path is stored in the current link row's "File Path" cell. An empty
    ''' grid stops with a prompt. A path that no longer exists on disk produces an error message,
    ''' and Process.Start is not called.
    ''' </summary>
    Private Sub wp_ViewLinkfile()
        Try
            Dim ls_FilePath As String

            If grdFollowupLink.RowCount = 0 Then
                MsgBox(" Please Select File to View.", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If
            If grdFollowupLink.RowCount > 0 Then
                ls_FilePath = grdFollowupLink.CurrentRow.Cells("File Path").Value
                If System.IO.File.Exists(ls_FilePath) Then
                    System.Diagnostics.Process.Start(ls_FilePath)
                Else
                    MsgBox("Please Check the File Path. File is Moved or Deleted.", MsgBoxStyle.Critical, "QuotationTracker")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub
    ''' <summary>
    ''' Attachments are found by module, enquiry ID and file name rather than by a stored path. The
    ''' current row's "File Name" cell is passed with the Lead module and wl_enqID to
    ''' wo_cpAttachment.ViewFile.
    ''' </summary>
    Private Sub wp_ViewAttachFile()
        Try
            Dim ls_FileName As String
            If grdAttachment.RowCount = 0 Then
                MsgBox(" Please Select File to View.", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If
            ls_FileName = grdAttachment.CurrentRow.Cells("File Name").Value
            wo_cpAttachment.ViewFile(clsControlPanel.Attachment.eAttachmentModule.Lead, wl_enqID, ls_FileName)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' On each call, rebinds grdEnquiry to a new table built from the given SQL, which replaces the
    ''' earlier results. The SQL arrives as Object and is passed to FillStatement unchanged.
    ''' </summary>
    Private Sub wp_FillSearchData(ByVal ls_SQL As Object)
        Try
            Dim dt As DataTable
            dt = clsDataStore.Access.FillStatement(ls_SQL)
            grdEnquiry.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Sets the toolbar icon, tooltip and a two-line title: a caption, then a new line with the
    ''' employee and/or team. Outside edition 5 the Organization icon and caption are always used.
    ''' </summary>
    Private Sub wp_SetIcon()
        Me.Cursor = Cursors.WaitCursor
        Try
            If lg_Edition = 5 Then
                ' A CallingFrm value other than the four listed leaves the icon and title
                ' unchanged.
                Select Case CallingFrm
                    Case "My"
                        tspIcon.Image = My.Resources.MyMenu2018
                        tspIcon.ToolTipText = "My"
                        tsptitle.Text = "My Lead History" & vbNewLine & ws_Title_empName & " (" & ws_Title_TeamName & ")"
                    Case "Team"
                        tspIcon.Image = My.Resources.Team2022
                        tspIcon.ToolTipText = "Team"
                        ' Both checks run in turn, so when the team and employee IDs are both
                        ' non-zero the second check overwrites the first. For example, TeamID 3
                        ' with empID 7 ends with the employee and team names, not "(All
                        ' Employees)". If both IDs are 0, the title is left as it was.
                        If wl_Title_TeamID <> 0 Then
                            tsptitle.Text = "Team Lead History" & vbNewLine & ws_Title_TeamName & " (All Employees)"
                        End If
                        If wl_Title_empID <> 0 Then
                            tsptitle.Text = "Team Lead History" & vbNewLine & ws_Title_empName & " (" & ws_Title_TeamName & ")"
                        End If

                    Case "Adhoc"
                        tspIcon.Image = My.Resources.Adhoc2022
                        tspIcon.ToolTipText = "Adhoc"
                        'wl_Title_TeamID <> 0 And wl_Title_empID = 0 (Team Selected)
                        If wl_Title_TeamID <> 0 And wl_Title_empID = 0 Then
                            tsptitle.Text = "Adhoc Lead History" & vbNewLine & ws_Title_TeamName & " (All Employees)"
                        ElseIf wl_Title_TeamID <> 0 And wl_Title_empID <> 0 Then
                            tsptitle.Text = "Adhoc Lead History" & vbNewLine & ws_Title_empName & " (" & ws_Title_TeamName & ")"
                        End If
                        If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then
                            ''Team No Selected
                            tsptitle.Text = "Adhoc Lead History" & vbNewLine & ws_Title_empName
                        End If
                    Case "Organization"
                        tspIcon.Image = My.Resources.OrgMenu2018a
                        tspIcon.ToolTipText = "Organization"
                        ' -1 in both IDs means all teams and employees. Otherwise empID 0 means
                        ' the whole team, so TeamID -1 with empID 0 still takes the team branch.
                        If wl_Title_TeamID = -1 And wl_Title_empID = -1 Then
                            tsptitle.Text = "Organization Lead History" & vbNewLine & " - ALL - "
                        Else
                            If wl_Title_empID = 0 Then
                                tsptitle.Text = "Organization Lead History" & vbNewLine & ws_Title_TeamName & " (All Employees)"
                            Else
                                tsptitle.Text = "Organization Lead History" & vbNewLine & ws_Title_empName & " (" & ws_Title_TeamName & ")"
                            End If
                        End If
                End Select
            Else
                tspIcon.Image = My.Resources.OrgMenu2018a
                tspIcon.ToolTipText = "Organization"
                ' Outside edition 5 only empID is checked: -1 shows " - ALL - ", and any other
                ' value shows the employee name without a team.
                If wl_Title_empID = -1 Then
                    tsptitle.Text = "Organization Lead History" & vbNewLine & " - ALL - "
                Else
                    tsptitle.Text = "Organization Lead History" & vbNewLine & ws_Title_empName
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Applies the shared gc_BackColor to the form, the tool strip and the search group box. The
    ''' group box's collapsed header, expanded header and content area each get White as their
    ''' second back colour.
    ''' </summary>
    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = gc_BackColor
            TlStrip.BackColor = gc_BackColor
            ultraSearchGrpBox.HeaderCollapsedAppearance.BackColor = gc_BackColor
            ultraSearchGrpBox.HeaderCollapsedAppearance.BackColor2 = Color.White
            ultraSearchGrpBox.HeaderExpandedAppearance.BackColor = gc_BackColor
            ultraSearchGrpBox.HeaderExpandedAppearance.BackColor2 = Color.White
            ultraSearchGrpBox.ContentAreaAppearance.BackColor = gc_BackColor
            ultraSearchGrpBox.ContentAreaAppearance.BackColor2 = Color.White
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Exit Try is used rather than Exit Sub, so control still reaches the cursor reset after End
    ''' Try. With Exit Sub, the wait cursor would stay on after the empty-grid prompt.
    ''' </summary>
    Private Sub wp_ViewFTP_File()
        Me.Cursor = Cursors.WaitCursor
        Try
            If grdFTP.RowCount = 0 Then
                MsgBox(" Please Select File to View.", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Try
            End If
            Dim ls_File As String
            ls_File = grdFTP.CurrentRow.Cells("File Name").Value
            ' Unlike wo_cpAttachment.ViewFile, this call takes the file name first, followed by
            ' the Lead module and wl_enqID.
            wo_cpAttachmentS.ViewFile(ls_File, clsControlPanel.AttachmentS.eAttachmentModule.Lead, wl_enqID)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
