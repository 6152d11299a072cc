' Fills the quotation form's lookup combos and its quotation grid, and loads an enquiry chosen by
' lead ID into the form as a fresh set of quotation product lines. The two search combos are built
' in memory from fixed ID/text rows and sorted by text. Each lg_Edition value then hands its own
' ID list to gp_RemoveRow_SearchCombo before the table is bound. The grid query returns up to 100
' quotations, highest qhID first, filtered by CallingMenu and by wl_Title_empID and
' wl_Title_TeamID. Lead loading and wp_Calculate_GrossAmount_DeleteAllTax share wodt_Qproducts and
' wodt_Qtax and flag rows with IsDeleted and IsDirty instead of removing them, so the order of
' those steps matters.
Partial Public Class frmQuotation
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Class Level Variable Declaration"

#End Region

    ''' <summary>
    ''' Binds the customer dropdown to active customers sorted by name, keeping cusID as the value
    ''' and cusName as the shown text.
    ''' </summary>
    Private Sub wp_FillCbocustomer()
        'Purpose : Fill Customer Code and Name in DROPDOWN
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_SQLCmd As String

            ' The active flag value comes from ClsValueParser.BooleanValue, so the literal written
            ' into the WHERE clause is whatever that helper returns for True.
            ls_SQLCmd = "SELECT cusID, cusName FROM Customer" _
                        & " WHERE cusIsActive =" & ClsValueParser.BooleanValue(True) _
                        & " ORDER BY cusName"
            With cboCustomer
                .DataSource = clsDataStore.Access.FillStatement(ls_SQLCmd)
                .ValueMember = "cusID"
                .DisplayMember = "cusName"
                ' Index -1 leaves the combo with nothing selected after binding, so no customer is
                ' picked until the user chooses one.
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' The cursor is reset after the Try block, so it returns to the arrow even when the query
        ' fails and the error box is shown.
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Builds the free-text search field list as a two-column table (ID, SearchByText); the IDs are
    ''' the stable keys, because the rows are reordered by text before binding.
    ''' </summary>
    Private Sub wp_FillSearchText()
        Me.Cursor = Cursors.WaitCursor
        Dim dr As DataRow
        Dim dt As New DataTable
        Try
            dt.Columns.Add().ColumnName = "ID"
            dt.Columns.Add().ColumnName = "SearchByText"

            dr = dt.NewRow()
            dr.Item("ID") = 0
            dr.Item("SearchByText") = "(none)"
            dt.Rows.Add(dr)
            dr = Nothing

            dr = dt.NewRow()
            dr.Item("ID") = 1
            dr.Item("SearchByText") = "Contact Person"
            dt.Rows.Add(dr)
            dr = Nothing

            dr = dt.NewRow()
            dr.Item("ID") = 2
            dr.Item("SearchByText") = "Address"
            dt.Rows.Add(dr)
            dr = Nothing

            dr = dt.NewRow()
            dr.Item("ID") = 3
            dr.Item("SearchByText") = "Tax No"
            dt.Rows.Add(dr)
            dr = Nothing


            dr = dt.NewRow()
            dr.Item("ID") = 4
            dr.Item("SearchByText") = "Note Header"
            dt.Rows.Add(dr)
            dr = Nothing


            dr = dt.NewRow()
            dr.Item("ID") = 5
            dr.Item("SearchByText") = "Note Thank You"
            dt.Rows.Add(dr)
            dr = Nothing

            ' ToTable copies the rows in the view's sorted order, so the combo lists options
            ' alphabetically while each option keeps its original ID.
            dt.DefaultView.Sort = "SearchByText ASC"
            dt = dt.DefaultView.ToTable()

            ' Editions 2 and 3 pass IDs 1, 3, 4 and 5, leaving Address alongside (none); editions
            ' 4 and 7 pass only 4 and 5; editions 5 and 6, and any value not listed, pass nothing.
            Select Case lg_Edition
                Case 2
                    gp_RemoveRow_SearchCombo(dt, 1)
                    gp_RemoveRow_SearchCombo(dt, 3)
                    gp_RemoveRow_SearchCombo(dt, 4)
                    gp_RemoveRow_SearchCombo(dt, 5)

                Case 3
                    gp_RemoveRow_SearchCombo(dt, 1)
                    gp_RemoveRow_SearchCombo(dt, 3)
                    gp_RemoveRow_SearchCombo(dt, 4)
                    gp_RemoveRow_SearchCombo(dt, 5)

                Case 4
                    gp_RemoveRow_SearchCombo(dt, 4)
                    gp_RemoveRow_SearchCombo(dt, 5)

                Case 5

                Case 6

                Case 7
                    gp_RemoveRow_SearchCombo(dt, 4)
                    gp_RemoveRow_SearchCombo(dt, 5)

            End Select


            ' Binding by ID means callers read SelectedValue as 0 to 5, whatever position the
            ' sorted option holds.
            With Me.cboSearchText
                .DataSource = dt
                .ValueMember = "ID"
                .DisplayMember = "SearchByText"
                .SelectedIndex = -1
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Builds the list-based search field choices (Customer, Type, Created By plus a (none) row
    ''' with ID 0) in the same way as wp_FillSearchText.
    ''' </summary>
    Private Sub wp_FillSearchCombo()

        Me.Cursor = Cursors.WaitCursor
        Dim dr As DataRow

        Dim dt As New DataTable
        Try
            dt.Columns.Add().ColumnName = "ID"
            dt.Columns.Add().ColumnName = "SearchByCombo"

            dr = dt.NewRow()
            dr.Item("ID") = 0
            dr.Item("SearchByCombo") = "(none)"
            dt.Rows.Add(dr)
            dr = Nothing

            dr = dt.NewRow()
            dr.Item("ID") = 1
            dr.Item("SearchByCombo") = "Customer"
            dt.Rows.Add(dr)
            dr = Nothing


            dr = dt.NewRow()
            dr.Item("ID") = 2
            dr.Item("SearchByCombo") = "Type"
            dt.Rows.Add(dr)
            dr = Nothing


            dr = dt.NewRow()
            dr.Item("ID") = 3
            dr.Item("SearchByCombo") = "Created By"
            dt.Rows.Add(dr)
            dr = Nothing

            dt.DefaultView.Sort = "SearchByCombo ASC"
            dt = dt.DefaultView.ToTable()

            ' Editions 2 and 3 pass IDs 2 and 3, which leaves only Customer; editions 4, 5 and 7
            ' pass only 3 (Created By).
            Select Case lg_Edition
                Case 2
                    gp_RemoveRow_SearchCombo(dt, 2)
                    gp_RemoveRow_SearchCombo(dt, 3)

                Case 3
                    gp_RemoveRow_SearchCombo(dt, 2)
                    gp_RemoveRow_SearchCombo(dt, 3)

                Case 4
                    gp_RemoveRow_SearchCombo(dt, 3)

                Case 5
                    gp_RemoveRow_SearchCombo(dt, 3)

                ' Visual Basic Select Case does not fall through, so edition 6 runs this empty
                ' branch and keeps every option, as edition 8 does.
                Case 6
                Case 7
                    gp_RemoveRow_SearchCombo(dt, 3)

                Case 8

            End Select


            With Me.cboSearchCombo
                .DataSource = dt
                .ValueMember = "ID"
                .DisplayMember = "SearchByCombo"
                .SelectedIndex = -1
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Loads the quotation grid with header, customer, enquiry, team and creator columns, using
    ''' LEFT JOINs so quotations with no customer, enquiry, employee or team still appear with
    ''' blanks.
    ''' </summary>
    Public Sub wp_Fill_QuotationGrid()
        Me.Cursor = Cursors.WaitCursor

        Try


            Dim ls_SQLCmd As String = ""
            Dim ls_Top As String = ""


            ' Concatenation gives "SELECT Top 100"; together with the ORDER BY qhID DESC added
            ' later, the grid holds the 100 highest quotation IDs.
            ls_Top = "SELECT Top " & 100

            ls_SQLCmd = ls_Top + " qh.qhID, qh.qhNo, qh.qhdate, enq.enqID," _
                         + " Customer.cusName as [Customer],qh.qhName," _
                         + "  qh.qhnetamount, Team.tName, emp.empName AS [Created By]" _
                         + " FROM (((QuotationHeader qh " _
                         + " LEFT JOIN Customer ON Customer.cusID=qh.cusID) " _
                         + " LEFT JOIN Enquiry enq ON enq.enqID=qh.enqID) " _
                         + " LEFT JOIN Employee emp ON emp.empID=qh.empID) " _
                         + " LEFT JOIN Team ON Team.tID=qh.tID"

            ' Edition 5 filters by team and employee according to the menu the form was opened
            ' from; every other edition filters by employee only.
            If lg_Edition = 5 Then
                Select Case CallingMenu
                    Case CallingMenuList.AllQuotation
                        '--- SalesAgent will see which is created by him/her and which create his/her sub employers
                        ls_SQLCmd = ls_SQLCmd + " WHERE qh.empID =" & wl_Title_empID
                        ' A team ID of -1 adds no team condition, so only the employee filter
                        ' applies.
                        If wl_Title_TeamID <> -1 Then
                            ls_SQLCmd = ls_SQLCmd & " AND qh.tID =" & wl_Title_TeamID & " "
                        End If

                    Case CallingMenuList.MyQuotation
                        ls_SQLCmd = ls_SQLCmd + " WHERE qh.empID =" & wl_Title_empID
                        If wl_Title_TeamID <> -1 Then
                            ls_SQLCmd = ls_SQLCmd & " AND qh.tID =" & wl_Title_TeamID & " "
                        End If
                    Case CallingMenuList.TeamQuotation
                        ' An employee ID of 0 selects the whole team; any other value, -1
                        ' included, narrows the team to that employee.
                        If wl_Title_empID = 0 Then
                            ls_SQLCmd = ls_SQLCmd + " WHERE qh.tID =" & wl_Title_TeamID
                        Else
                            ls_SQLCmd = ls_SQLCmd + " WHERE qh.tID =" & wl_Title_TeamID
                            ls_SQLCmd = ls_SQLCmd + " AND qh.empID=" & wl_Title_empID
                        End If

                    ' Both IDs at -1 leave the query unfiltered; TeamID 3 with empID 0 filters by
                    ' team 3; TeamID 3 with empID 7 filters by both. Any other pair, such as
                    ' TeamID -1 with empID 7, matches no branch and adds no filter.
                    Case CallingMenuList.CreatedByMe
                        If wl_Title_empID = -1 And wl_Title_TeamID = -1 Then
                            ls_SQLCmd = ls_SQLCmd

                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID = 0 Then
                            ls_SQLCmd = ls_SQLCmd + " WHERE qh.tID =" & wl_Title_TeamID

                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID >= 0 Then
                            ls_SQLCmd = ls_SQLCmd + " WHERE qh.tID =" & wl_Title_TeamID
                            ls_SQLCmd = ls_SQLCmd + " AND qh.empID=" & wl_Title_empID
                        End If
                End Select
            Else
                ' MyQuotation filters by ObjectForm.gl_EmpID rather than wl_Title_empID; menus not
                ' listed here load without a WHERE clause.
                Select Case CallingMenu
                    Case CallingMenuList.MyQuotation
                        ls_SQLCmd = ls_SQLCmd + " WHERE qh.empID = " & ObjectForm.gl_EmpID

                    Case CallingMenuList.CreatedByMe
                        If wl_Title_empID >= 0 Then
                            ls_SQLCmd = ls_SQLCmd + " WHERE qh.empID=" & wl_Title_empID
                        End If
                End Select
            End If

            ' The ORDER BY is appended last because every branch above may end the string with a
            ' WHERE or AND condition.
            ls_SQLCmd = ls_SQLCmd & " ORDER BY qhID DESC"

            grdQuotation.DataSource = clsDataStore.Access.FillStatement(ls_SQLCmd)

            ' The label is always made visible; only its text and colour depend on license type 1
            ' combined with an edition other than 1.
            If lg_LicenseType = 1 And lg_Edition <> 1 Then
                lblTrialentry.Visible = True
                lblTrialentry.Text = "25 Trial Entries"
                lblTrialentry.ForeColor = Color.Red
            Else
                lblTrialentry.Visible = True
                lblTrialentry.Text = "Last " & 100 & " Quotations"
                lblTrialentry.ForeColor = Color.Black
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

    End Sub

    ''' <summary>
    ''' Replaces the form's product lines with those of the given enquiry and copies its name,
    ''' contact, address, customer tax number, team and creator into the form. If the query returns
    ''' no row, only wl_LeadID changes, after the old lines are flagged deleted.
    ''' </summary>
    Public Sub wp_RetrieveBy_LeadID(ByVal LeadID As Long)
        Me.Cursor = Cursors.WaitCursor

        Dim dr As DataRow
        Dim dt As DataTable
        Dim ls_SQLCmd As String
        Dim LeadDT As DataTable
        Dim Leadrow As DataRow
        Dim drNew As DataRow

        Dim ls_enqName As String
        Dim ls_enqContactPerson As String
        Dim ls_enqAddress As String

        Try


            'Remove all the Leads for this instance  ( For Adding the new Lead )
            LeadDT = New DataTable
            ' Existing lines are flagged rather than removed, so the save logic can still see them
            ' as dirty deletions.
            For Each dr In wodt_Qproducts.Rows
                dr("IsDeleted") = True
                dr("IsDirty") = True
            Next

            ' Run here, with every line flagged deleted, this sets the gross to 0 and flags all
            ' tax rows deleted before the lead's lines are added.
            wp_Calculate_GrossAmount_DeleteAllTax()

            ls_SQLCmd = "SELECT enq.enqID, enq.enqName, enq.cusId, enq.enqContactPerson, enq.enqAddress, enq.tID, enq.empID, cus.cusTax " _
                        & " FROM Enquiry enq" _
                        & " LEFT JOIN Customer cus ON cus.cusID= enq.cusID " _
                        & " WHERE enq.enqID=" & LeadID

            LeadDT = clsDataStore.Access.FillStatement(ls_SQLCmd)

            ' Stored before the row check, so it holds the requested ID even when no enquiry is
            ' found, and it supplies the product query below.
            wl_LeadID = LeadID


            If LeadDT.Rows.Count > 0 Then
                If LeadDT.Rows(0).IsNull("enqID") Then
                    txtLead.Text = ""
                Else
                    txtLead.Text = LeadDT.Rows(0).Item("enqID")
                End If

                If LeadDT.Rows(0).IsNull("enqName") Then
                    txtCusName.Text = ""
                Else
                    txtCusName.Text = LeadDT.Rows(0).Item("enqName")
                End If

                If LeadDT.Rows(0).IsNull("enqContactPerson") Then
                    txtContactPerson.Text = ""
                Else
                    txtContactPerson.Text = LeadDT.Rows(0).Item("enqContactPerson")
                End If

                If LeadDT.Rows(0).IsNull("enqAddress") Then
                    txtAddress.Text = ""
                Else
                    txtAddress.Text = LeadDT.Rows(0).Item("enqAddress")
                End If


                If LeadDT.Rows(0).IsNull("cusTax") Then
                    txtTaxNumber.Text = ""
                Else
                    txtTaxNumber.Text = LeadDT.Rows(0).Item("cusTax")
                End If

                ' A missing customer link gives wl_cusID 0.
                If LeadDT.Rows(0).IsNull("cusId") Then
                    wl_cusID = 0
                Else
                    wl_cusID = LeadDT.Rows(0).Item("cusId")
                End If


                ' The team combo is filled and set only in edition 5, then locked so the quotation
                ' keeps the lead's team.
                If lg_Edition = 5 Then
                    wp_Fill_Combo_Team()
                    cboTeam.SelectedValue = LeadDT.Rows(0).Item("tID")
                    cboTeam.Enabled = False
                End If

                ' The employee list must be loaded before SelectedValue is set, or the lead's
                ' empID would have no item to match.
                Call wp_fill_CboEmployee()
                cboCreatedBy.SelectedValue = LeadDT.Rows(0).Item("empID")
                cboCreatedBy.Enabled = False
                btnAddCustomer.Enabled = False
                btnContract.Visible = True
                ' The button's Tag carries the lead ID text shown in txtLead for later use by the
                ' contract button.
                btnContract.Tag = txtLead.Text
                btnCustomer.Visible = False


                '============================================================
                'Load the Quotation Product into Grid
                '============================================================
                ls_SQLCmd = "SELECT ep.prodID, p.prodName,ep.bndID,b.bndName,epModel AS [Model],0 AS IsDeleted,0 AS IsDirty, epQuantity AS [Qauntity], epRate AS [Rate],epAmount as [Amount], epDescription AS [Description], p.prodUnit " _
                           & " FROM (EnquiryProduct ep LEFT JOIN Product p ON ep.prodID =p.prodID) " _
                           & " LEFT JOIN Brand b ON ep.bndID=b.bndID " _
                           & " WHERE enqID =" & wl_LeadID

                ' The product query aliases quantity as Qauntity, and the copy loop below reads it
                ' by that exact alias, so the two must change together.
                dt = clsDataStore.Access.FillStatement(ls_SQLCmd)



                ls_enqAddress = String.Empty

                ls_enqName = String.Empty

                ls_enqContactPerson = String.Empty

                ' Maps each enquiry product onto a new quotation line with no discount; IsDeleted
                ' is not set, so it takes whatever default wodt_Qproducts defines for that column.
                For Each Leadrow In dt.Rows

                    drNew = wodt_Qproducts.NewRow
                    drNew("prodID") = Leadrow("prodID")
                    drNew("prodName") = Leadrow("prodName")
                    drNew("bndID") = Leadrow("bndID")
                    drNew("bndName") = Leadrow("bndName")
                    drNew("qdModel") = Leadrow("Model")
                    drNew("qdQty") = Leadrow("Qauntity")
                    drNew("qdRate") = Leadrow("Rate")
                    ' The amount is recomputed as quantity times rate instead of taken from
                    ' epAmount: quantity 3 at rate 12.5 gives 37.5.
                    drNew("qdAmount") = Leadrow("Qauntity") * Leadrow("Rate")
                    drNew("qdDiscountPercentage") = 0
                    drNew("qdDiscountAmount") = 0
                    drNew("qdDescription") = Leadrow("Description")
                    drNew("qdUnit") = Leadrow("prodUnit")
                    ' IsDirty True marks each copied line as new, so the save logic treats it as
                    ' unsaved.
                    drNew("IsDirty") = True

                    wodt_Qproducts.Rows.Add(drNew)
                    drNew = Nothing

                Next
                ' The second pass totals only the new lines, because the old ones are all flagged
                ' deleted; lines of 37.5 and 20 give a gross and billed amount of 57.5.
                wp_Calculate_GrossAmount_DeleteAllTax()

            Else
                ' Reached when no enquiry has the given ID.
                MsgBox("Please Select Lead No.", MsgBoxStyle.Exclamation, "QuotationTracker")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Sums qdAmount over lines not flagged deleted, shows it as both gross and billed amount, and
    ''' clears tax and rounding. It also flags every tax row deleted, so any tax must be applied
    ''' again after the lines change.
    ''' </summary>
    Private Sub wp_Calculate_GrossAmount_DeleteAllTax()

        Dim dr As DataRow

        Try

            Dim ld_Gross As Double = 0

            For Each dr In wodt_Qproducts.Rows
                If dr("IsDeleted") = False Then
                    ld_Gross = dr("qdAmount") + ld_Gross
                End If
            Next

            ' Values are rounded to two decimals for display only; the running total itself is
            ' kept unrounded, for example 10.005 + 0.001 is summed first and then rounded.
            txtGrossTotal.Text = Math.Round(ld_Gross, 2)
            txtBilledAmount.Text = Math.Round(ld_Gross, 2)
            txtTaxAmount.Text = 0
            txtRounding.Text = 0

            ' Tax rows are flagged, not removed, so saving can delete the stored tax lines.
            For Each dr In wodt_Qtax.Rows
                dr("IsDeleted") = True
                dr("IsDirty") = True
            Next


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

End Class
