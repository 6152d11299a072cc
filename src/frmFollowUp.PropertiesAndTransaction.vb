' Holds the follow-up form's settable state and its transaction handlers: public properties for an
' enquiry number and a calling-form label, and private properties for report title text read from
' a settings row. The New button clears every input and cached table through wp_Clear, then resets
' the enquiry id and selection. wf_Isvalid allows a deletion only when the follow-up grid has
' rows. wp_ShowAll builds SQL for open enquiries, filtered by edition and by CallingFrm, then
' stores the result in ObjectForm.dt_followup and binds it to grdEnquiry.
Imports QuotationTracker.modLogin

Partial Public Class frmFollowUp
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Properties"

    ''' <summary>
    ''' The setter accepts any Long without checking it and stores it in ll_RemindEnqID.
    ''' </summary>
    Public Property Remind_EnquiryNo() As Long
        Get
            Return ll_RemindEnqID
        End Get

        Set(ByVal value As Long)
            ll_RemindEnqID = value
        End Set
    End Property
    ''' <summary>
    ''' wp_ShowAll compares this value with the literals "My", "Coordinator", "Team" and
    ''' "Organization". Any other value adds no ownership filter, so all open enquiries are listed.
    ''' </summary>
    Public Property CallingFrm() As String
        Get
            Return ls_callingfrm
        End Get

        Set(ByVal value As String)
            ls_callingfrm = value
        End Set
    End Property
    ''' <summary>
    ''' The four pRt properties are filled by wp_SetReportTitle. A null column is stored as an empty
    ''' string, never Nothing.
    ''' </summary>
    Private Property pRtName() As String
        Get
            Return ws_rtName
        End Get

        Set(ByVal value As String)
            ws_rtName = value
        End Set
    End Property
    Private Property pRtAddress() As String
        Get
            Return ws_rtAddress
        End Get

        Set(ByVal value As String)
            ws_rtAddress = value
        End Set
    End Property
    Private Property pRtContact() As String
        Get
            Return ws_rtContact
        End Get

        Set(ByVal value As String)
            ws_rtContact = value
        End Set
    End Property
    Private Property pRtTaxNo() As String
        Get
            Return ws_rtTaxNo
        End Get

        Set(ByVal value As String)
            ws_rtTaxNo = value
        End Set
    End Property
#End Region
#Region "Main Functions"
    ''' <summary>
    ''' wp_Clear does not touch wl_enqID, so it is zeroed separately here. Clearing the grid
    ''' selection leaves no enquiry row highlighted after the reset.
    ''' </summary>
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            wp_Clear()
            wl_enqID = 0
            ChkShowAll.Checked = False
            chkShowNextDetail.Checked = False
            grdEnquiry.ClearSelection()
            txtEnqName.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            wp_Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Closing goes through this helper so that any exception during close is shown in a message
    ''' box rather than thrown.
    ''' </summary>
    Private Sub wp_Close()
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#Region "ITransaction"
    '------------------------------------------------------
    ' Procedure   : wf_Isvalid
    ' Description : This procedure is to identify teh Deletion of followup 
    ' Return      : Boolean
    '------------------------------------------------------
    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        ' Returns True when grdFollowUp has at least one row. With zero rows it warns, marks the
        ' grid with the error provider, switches to the follow-up details tab and returns False.
        ' If an exception is caught, execution falls to the end with no Return, so the function
        ' yields Boolean's default, False.
        Me.Cursor = Cursors.WaitCursor
        Try
            If grdFollowUp.RowCount = 0 Then
                MsgBox("Please Select an Followup to Delete.", MsgBoxStyle.Exclamation, "QuotationTracker")
                ErrFollowUp.SetError(grdFollowUp, "No Followup found")
                utcFollowup.Tabs("FUFupDetails").Selected = True
                Me.Cursor = Cursors.Arrow
                Return False
            Else
                Me.Cursor = Cursors.Arrow
                Return True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' Reached only after the Catch, so the cursor is restored even when an exception occurs.
        Me.Cursor = Cursors.Arrow
    End Function
    '------------------------------------------------------
    ' Procedure   : wp_setReportTitle
    ' Description : This procedure loads the report title settings
    '------------------------------------------------------
    Private Sub wp_SetReportTitle()
        Me.Cursor = Cursors.WaitCursor
        Dim Dt_rtn As New DataTable
        Dim ls_sql As String
        Try
            ' Reads only Rows(0). If the settings row is missing, the index fails, the Catch shows
            ' the message and the four properties keep their earlier values.
            ls_sql = "SELECT sscText1, sscText2, sscText3, sscText4 FROM SystemSettingsChild WHERE sscID = " & sscID.ReportTitle
            Dt_rtn = clsDataStore.Access.FillStatement(ls_sql)

            ' Each text column is mapped separately, so a null in one column does not blank the
            ' others.
            If IsDBNull(Dt_rtn.Rows(0).Item("sscText1")) Then
                pRtName = ""
            Else
                pRtName = (Dt_rtn.Rows(0).Item("sscText1"))

            End If

            If IsDBNull(Dt_rtn.Rows(0).Item("sscText2")) Then
                pRtAddress = ""
            Else
                pRtAddress = (Dt_rtn.Rows(0).Item("sscText2"))

            End If


            If IsDBNull(Dt_rtn.Rows(0).Item("sscText3")) Then
                pRtContact = ""
            Else
                pRtContact = (Dt_rtn.Rows(0).Item("sscText3"))

            End If


            If IsDBNull(Dt_rtn.Rows(0).Item("sscText4")) Then
                pRtTaxNo = ""
            Else
                pRtTaxNo = (Dt_rtn.Rows(0).Item("sscText4"))

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' Placed after the Try block so the arrow cursor comes back whether or not loading failed.
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_Add() Implements ITransaction.wp_Add


    End Sub

    ''' <summary>
    ''' Resets every entry field, the cached detail tables and the contact grid. It also clears
    ''' error-provider marks on the three grids, so an earlier wf_Isvalid warning disappears.
    ''' </summary>
    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            txtAddress.Text = ""
            txtAttendedBy.Text = ""
            txtEmailId.Text = ""
            txtEnqContact.Text = ""
            txtEnqEmailid.Text = ""
            txtEnqName.Text = ""
            txtEnqTeleNo.Text = ""
            txtEnquiryNo.Text = ""
            txtMobileNo.Text = ""
            txtName.Text = ""
            txtReferredBy.Text = ""
            txtRemarks.Text = ""
            txtTelNo.Text = ""
            txtWebsite.Text = ""
            txtEnqDate.Text = ""
            txtEnqTime.Text = ""
            ' The numeric 0 is converted to the text "0", so the amount shows zero rather than
            ' blank.
            txtAmount.Text = 0
            txtNextFollowupDate.Text = ""
            txtNextFollowupRemarks.Text = ""
            txtNextFollowupTime.Text = ""
            txtCustomerType.Text = ""
            txtSource.Text = ""
            txtPriority.Text = ""
            txtMobile.Text = ""
            txtContactPerson.Text = ""
            txtRegion.Text = ""
            lblFiltered.Text = ""
            txtEnqStage.Text = ""
            txtEnqRegion.Text = ""
            picCustomer.Visible = False
            picCustomer.Tag = ""
            ErrFollowUp.SetError(grdFollowUp, "")
            ErrFollowUp.SetError(grdQuotation, "")
            ErrFollowUp.SetError(grdEnquiry, "")
            lstProdEnquiry.DataSource = Nothing
            dtpClosureDate1.Value = Today()
            wl_QhID = 0
            ' DataTable.Clear removes rows but keeps the columns, so the bound grids stay
            ' configured for reuse.
            dt_FollowUpDetail.Clear()
            dt_FollowUpAttachment.Clear()
            dt_FollowupLink.Clear()
            dt_ProductDetail.Clear()
            dt_FollowupFTP.Clear()
            odt_Quotation.Clear()
            txtEnqType.Text = ""
            TxtTentClosureDate.Text = ""
            txtAssignedTo.Text = ""
            ' The contact grid is unbound first, then refilled with a blank source and its table
            ' style is reapplied, in that order.
            grdContact.DataSource = Nothing
            wp_FillGrid_Contact_Blank()
            wp_AddContactTableStyle()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub wp_Delete() Implements ITransaction.wp_Delete
    End Sub
    Private Sub wp_Edit() Implements ITransaction.wp_Edit
    End Sub
    Private Sub wp_ShowAll()
        '---------------------------------------------------
        'Purpose: To show all the Enquiries in the Grid
        '---------------------------------------------------
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim ls_sql As String

            ' The base query takes only enquiries with status 0. The LEFT JOIN keeps enquiries
            ' that have no matching employee, with a null Assigned To. The next follow-up time is
            ' formatted as hh:mm, and null notes become empty strings.
            ls_sql = " SELECT Enquiry.enqID as [Enquiry No], Enquiry.enqDate as [Enquiry Date], Enquiry.enqName as [Name],Enquiry.enqContactPerson,Enquiry.enqAmount," & _
                   "Employee.empName AS [Assigned To], Enquiry.enqAddress as [Address], " & _
                   " Enquiry.enqTelephone as [Telephone],Enquiry.enqNextFupDate AS [Next Followup Date], " & _
                   ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as [Next Followup Time]," & _
                   ClsFieldParser.FieldIsNull("Enquiry.enqNextFupRemarks", "") & " as [Next Followup Notes]" & _
                 ", Enquiry.enqType_usrcID,Enquiry.enqClosureDate" & _
                   " FROM Enquiry " & _
                   " LEFT JOIN Employee ON Employee.empID = Enquiry.empID " & _
                    " WHERE Enquiry.enqStatus_syscID=0 "

            ' In the Organization edition, "My" and "Coordinator" both filter by wl_Title_empID.
            ' "Team" always filters by team and adds the employee when it is non-zero. For
            ' example, team 3 with employee 0 appends " AND Enquiry.tID =3", and employee 7 also
            ' appends " AND Enquiry.empID=7".
            If lg_Edition = AllEditions.Organization Then
                Select Case CallingFrm
                    Case "My"
                        ls_sql += " AND Enquiry.empID =" & wl_Title_empID
                    Case "Coordinator"
                        ls_sql += " AND Enquiry.empID =" & wl_Title_empID
                    Case "Team"
                        If wl_Title_empID = 0 Then

                            ls_sql += " AND Enquiry.tID =" & wl_Title_TeamID
                        Else

                            ls_sql += " AND Enquiry.tID =" & wl_Title_TeamID
                            ls_sql += " AND Enquiry.empID=" & wl_Title_empID

                        End If
                    Case "Organization"

                        ' With both title ids at zero, nothing is appended, so every open enquiry
                        ' is listed.
                        If wl_Title_empID = 0 And wl_Title_TeamID = 0 Then
                            ls_sql += ""
                        Else
                            ' The team filter is applied even when only the employee id is set.
                            ' For example, team 0 with employee 5 yields tID=0 AND empID=5.
                            If wl_Title_empID = 0 Then
                                ls_sql += " AND Enquiry.tID =" & wl_Title_TeamID

                            Else

                                ls_sql += " AND Enquiry.tID =" & wl_Title_TeamID
                                ls_sql += " AND Enquiry.empID=" & wl_Title_empID

                            End If
                        End If
                End Select
            Else
                ' In other editions, "My" restricts to the logged-in ObjectForm.gl_EmpID, and
                ' "Organization" keeps only enquiries with an employee id above zero.
                Select Case CallingFrm
                    Case "My"
                        ls_sql += " and Enquiry.Empid = " & ObjectForm.gl_EmpID
                    Case "Organization"
                        ls_sql += " AND Enquiry.empID > 0 "

                End Select
            End If
            ' Sorting by descending id puts the newest enquiries first.
            ls_sql += " ORDER BY Enquiry.EnqId DESC"

            ' The result is stored on ObjectForm and that same table is bound to the grid, so
            ' later changes to dt_followup show in grdEnquiry. ClearSelection leaves no row
            ' preselected after binding.
            ObjectForm.dt_followup = clsDataStore.Access.FillStatement(ls_sql)
            grdEnquiry.DataSource = ObjectForm.dt_followup
            grdEnquiry.ClearSelection()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

#End Region

#End Region
End Class
