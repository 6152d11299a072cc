' Loads a saved quotation into the form, either by header ID or by the number typed in the number
' box, and resets the form for a new quotation. wp_RetrieveByNumber looks up the header ID,
' limited by the calling menu and the title employee and team IDs. On a hit it clears the form and
' passes the ID to wp_RetrieveByID; on a miss it shows a message and calls wp_New with the typed
' number. wp_RetrieveByID stores the ID in wl_qhID, fills the header controls and combos, then
' fills the form-level product, tax and terms tables. The combo helpers add a missing team or
' employee row on demand, and wp_SetIcon sets the toolbar title from the edition and calling menu.
Partial Public Class frmQuotation
    Inherits System.Windows.Forms.Form
    Implements ITransaction


    ''' <summary>
    ''' Everything below the header query depends on row 0 of the header result. If no row matches,
    ''' no control is changed, and only the billed-amount formatting near the end runs, on whatever
    ''' text that box already holds.
    ''' </summary>
    Public Sub wp_RetrieveByID(ByVal ll_qhID As Long)

        ' The Catch below shows the error and does not rethrow, so the cursor reset at the end
        ' runs on both success and failure.
        Me.Cursor = Cursors.WaitCursor

        Dim wodt_Quotation As New DataTable
        ' A saved quotation keeps its customer, so the customer combo is locked here; wp_New
        ' enables it again for a new quotation.
        cboCustomer.Enabled = False

        Try

            ' The ID is stored in the form field first, so the detail queries below, and any other
            ' form code that reads wl_qhID, all use the same quotation.
            wl_qhID = ll_qhID

            ' LEFT JOINs keep the header row even when it has no matching customer, enquiry or
            ' terms row. Only cus.cusName is taken from a joined table, and it is used later as
            ' the customer button's Tag.
            Dim ls_sql As String = " SELECT  qh.qhid,qh.qhno,qh.qhdate, qh.cusID , cus.cusName,qh.qhName, qh.qhContactPerson, qh.qhAddress, qh.qhgrossamount,qh.qhtaxamount, qh.qhnetamount, qh.qhType_usrcID, qh.qhTaxNo, qh.qhDescription, qhDescriptionThankyou, qh.qhRounding, qh.empID, qh.tcID, qh.enqID, qh.tID " & _
                                " FROM ((QuotationHeader qh LEFT JOIN" & _
                                " Customer cus ON cus.cusID=qh.cusID) " & _
                                " LEFT JOIN Enquiry enq ON enq.enqID=qh.enqID) " & _
                                " LEFT JOIN Terms t ON t.tcID=qh.tcID " & _
                                " WHERE qhID= " & wl_qhID


            ' This two-argument call fills the local table that is passed in. The three detail
            ' queries further down also fill form-level tables that are passed in.
            clsDataStore.Access.FillStatement(ls_sql, wodt_Quotation)

            If wodt_Quotation.Rows.Count > 0 Then
                ' Unlike most fields below, the three amounts and the quotation number are copied
                ' without a DBNull check, so these columns must hold values when they are loaded.
                txtGrossTotal.Text = wodt_Quotation.Rows(0)("qhgrossamount")
                txtBilledAmount.Text = wodt_Quotation.Rows(0)("qhnetamount")
                txtTaxAmount.Text = wodt_Quotation.Rows(0)("qhTaxAmount")

                wp_SetCboCustomer(wodt_Quotation.Rows(0)("cusID"))

                txtQuotno.Text = (wodt_Quotation.Rows(0)("qhNo"))
                ' IIf evaluates both branches, which is harmless here; a DBNull address or name
                ' becomes an empty box.
                txtAddress.Text = IIf(IsDBNull(wodt_Quotation.Rows(0)("qhAddress")) = True, "", wodt_Quotation.Rows(0)("qhAddress"))
                txtCusName.Text = IIf(IsDBNull(wodt_Quotation.Rows(0)("qhName")) = True, "", wodt_Quotation.Rows(0)("qhName"))

                ' A null quotation type selects value 0 directly, instead of going through
                ' wp_SetCboQuotationType.
                If wodt_Quotation.Rows(0).IsNull("qhType_usrcID") Then
                    cboQuotType.SelectedValue = 0
                Else
                    wp_SetCboQuotationType(wodt_Quotation.Rows(0)("qhType_usrcID"))
                End If

                If wodt_Quotation.Rows(0).IsNull("qhTaxNo") Then
                    txtTaxNumber.Text = ""
                Else
                    txtTaxNumber.Text = wodt_Quotation.Rows(0)("qhTaxNo")
                End If

                dtpQuotDate.Value = wodt_Quotation.Rows(0)("qhDate") ' Value, not Text: Mono parses Text by the (empty) custom format

                If wodt_Quotation.Rows(0).IsNull("qhContactPerson") Then
                    txtContactPerson.Text = ""
                Else
                    txtContactPerson.Text = wodt_Quotation.Rows(0)("qhContactPerson")
                End If

                If wodt_Quotation.Rows(0).IsNull("qhDescription") Then
                    txtHeaderNote.Text = ""
                Else
                    txtHeaderNote.Text = wodt_Quotation.Rows(0)("qhDescription")
                End If

                If wodt_Quotation.Rows(0).IsNull("qhDescriptionThankyou") Then
                    txtThankYouNote.Text = ""
                Else
                    txtThankYouNote.Text = wodt_Quotation.Rows(0)("qhDescriptionThankyou")
                End If

                ' The note counters exist only in the Elite edition and show length over limit.
                ' For example, a 12-character header note with MaxLength 500 shows "12/500".
                If lg_Edition = ge_Edition.Elite Then
                    lblNotesCountHeader.Text = txtHeaderNote.Text.Length & "/" & txtHeaderNote.MaxLength
                    lblNotesCountThankYou.Text = txtThankYouNote.Text.Length & "/" & txtThankYouNote.MaxLength
                End If

                'Updates Customer if Customer exist
                If wodt_Quotation.Rows(0).IsNull("cusID") Then
                    ' Both a null customer and customer 0 are stored as 0, which is the value the
                    ' lead section below treats as having no customer.
                    wl_cusID = 0
                Else
                    If wodt_Quotation.Rows(0)("cusID") = 0 Then
                        wl_cusID = 0
                    Else
                        wl_cusID = wodt_Quotation.Rows(0)("cusID")
                    End If
                End If

                'Updates Quotation Terms
                If wodt_Quotation.Rows(0).IsNull("tcID") OrElse wodt_Quotation.Rows(0)("tcID") = 0 Then
                    ' OrElse checks for null before comparing with 0, so DBNull is never compared.
                    ' Having no terms selects the first combo entry.
                    cboTermsName.SelectedIndex = 0
                Else
                    wp_SetCboQuotationTerms(wodt_Quotation.Rows(0)("tcID"))
                End If

                'Updates Lead Number and Visibility of Contract Button if lead exist or not
                If wodt_Quotation.Rows(0).IsNull("enqID") Then
                    ' With a null enquiry there is no lead, so adding a customer is allowed and
                    ' the contract button is hidden. Unlike the zero case below, wl_LeadID is not
                    ' reset here.
                    btnAddCustomer.Enabled = True
                    txtLead.Text = ""
                    btnContract.Visible = False
                    btnContract.Tag = ""
                    If wl_cusID = 0 Then
                        btnCustomer.Visible = False
                        btnCustomer.Tag = ""
                    Else
                        btnCustomer.Visible = True

                        ' The customer button carries the customer name in its Tag. It is shown
                        ' only when wl_cusID is non-zero.
                        btnCustomer.Tag = wodt_Quotation.Rows(0)("cusName")
                        btnContract.Visible = False
                        btnContract.Tag = ""
                    End If
                Else
                    If wodt_Quotation.Rows(0)("enqID") = 0 Then
                        ' An enquiry ID of 0 gives the same controls as a null enquiry, and also
                        ' sets wl_LeadID to 0.
                        btnAddCustomer.Enabled = True
                        txtLead.Text = ""
                        btnContract.Visible = False
                        btnContract.Tag = ""
                        wl_LeadID = 0
                        If wl_cusID = 0 Then
                            btnCustomer.Visible = False
                            btnCustomer.Tag = ""
                        Else
                            btnCustomer.Visible = True
                            btnCustomer.Tag = wodt_Quotation.Rows(0)("cusName")
                            btnContract.Visible = False
                            btnContract.Tag = ""
                        End If

                    Else
                        ' A real lead takes precedence over the customer. The lead ID is shown and
                        ' stored, the contract button carries it as text in its Tag, and the
                        ' customer buttons are hidden or disabled even when wl_cusID is non-zero.
                        txtLead.Text = wodt_Quotation.Rows(0)("enqID")
                        wl_LeadID = wodt_Quotation.Rows(0)("enqID")
                        btnAddCustomer.Enabled = False

                        btnContract.Visible = True
                        btnContract.Tag = txtLead.Text
                        btnCustomer.Visible = False
                        btnCustomer.Tag = ""
                    End If
                End If


                'Undates Rounding
                If wodt_Quotation.Rows(0).IsNull("qhRounding") OrElse (wodt_Quotation.Rows(0)("qhRounding") = 0) Then
                    ' A rounding of 0 is shown as an empty box rather than "0".
                    txtRounding.Text = ""
                Else
                    txtRounding.Text = wodt_Quotation.Rows(0)("qhRounding")
                End If

                'Updates Created By
                If wodt_Quotation.Rows(0).IsNull("empID") Then
                    ' A null creator sets the selected value to -1, which is not used as an
                    ' employee ID anywhere in this code. The combo is then locked, so the creator
                    ' of a saved quotation cannot be changed.
                    cboCreatedBy.SelectedValue = -1
                Else
                    wp_SetCboCreatedBy(wodt_Quotation.Rows(0)("empID"))
                End If
                cboCreatedBy.Enabled = False

                ' Team data is loaded only in the Elite edition. wl_teamID is read back from the
                ' combo after wp_SetCbo_Team, so it holds whatever value the combo ended up
                ' selecting.
                If lg_Edition = ge_Edition.Elite Then
                    If wodt_Quotation.Rows(0).IsNull("tID") Then
                        cboTeam.SelectedValue = 0
                        wl_teamID = 0
                    Else
                        wp_SetCbo_Team(wodt_Quotation.Rows(0)("tID"))
                        wl_teamID = cboTeam.SelectedValue
                    End If
                    cboTeam.Enabled = False
                End If

                'Fill Products tab
                ls_sql = "SELECT qd.qdID ,qd.prodID,prod.prodName,qd.bndID, bnd.bndName ,qd.qdModel, qd.qdQty, qd.qdUnit, qd.qdRate,  " & _
                    " qd.qdDiscountPercentage, qdDiscountAmount, qd.qdAmount, qdDescription " & _
                         " FROM (QuotationDetails qd  LEFT JOIN Product AS prod ON prod.prodID = qd.prodID)  LEFT JOIN Brand bnd ON bnd.bndID = qd.bndID " & _
                         " WHERE qd.qhID= " & wl_qhID & " ORDER BY qd.qdID "
                ' Product lines are read in qdID order, with product and brand names joined in.
                ' wp_Grid_Products_Formating then lays out the grid bound to wodt_Qproducts.
                clsDataStore.Access.FillStatement(ls_sql, wodt_Qproducts)
                wp_Grid_Products_Formating()

                'Fill Products Tax
                ls_sql = " SELECT qtaxID, qhID, qt.taxID, Tax.taxName, qtaxTaxableItem, qtaxTaxableAmount, qtaxPercentage,qtaxAmount " & _
                         " FROM QuotationTax qt LEFT JOIN Tax on qt.taxID = Tax.taxID WHERE qhID = " & wl_qhID
                ' The tax rows carry tax names from the Tax table and the taxable item, base,
                ' percentage and amount stored with the quotation.
                clsDataStore.Access.FillStatement(ls_sql, wodt_Qtax)


                ls_sql = " SELECT qtID,qtTerms FROM QuotationTerms WHERE qhID = " & wl_qhID & " ORDER BY qtID"
                ' The terms lines of this quotation are loaded in qdID-like order, by qtID, into
                ' wodt_TermsDetails.
                clsDataStore.Access.FillStatement(ls_sql, wodt_TermsDetails)
            End If

            ' The billed text is read back as a number and reformatted. Digit grouping follows the
            ' current culture's group sizes rather than the comma positions in the pattern. Under
            ' a culture that groups by threes, 1234567.5 becomes "1,234,567.50", and 0.5 becomes
            ' ".50" because "#" prints no leading zero. Empty or non-numeric text makes CDbl
            ' throw, and the Catch reports it.
            Dim Bil = CDbl(txtBilledAmount.Text)
            txtBilledAmount.Text = Format(CDbl(Bil), "##,##,##,###.00")

            If lg_Edition = ge_Edition.Elite Then
                ' Totals are recounted only in the Elite edition, after all detail tables have
                ' been filled.
                wp_TotalCount()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Selects a team by ID. If the ID is not among the combo's rows, SelectedIndex stays -1, so
    ''' the team name is fetched and a row is appended to the combo's DataTable, then the ID is
    ''' selected again. The combo's DataSource must be a DataTable with tID and tName columns.
    ''' </summary>
    Private Sub wp_SetCbo_Team(ByVal TeamID As Long)
        Me.Cursor = Cursors.WaitCursor

        Try

            If TeamID = 0 Then
                ' Team 0 is selected as is, with no database lookup and no row added.
                cboTeam.SelectedValue = 0
            Else
                cboTeam.SelectedValue = TeamID
                If cboTeam.SelectedIndex = -1 Then
                    Dim wdt_table As DataTable = cboTeam.DataSource
                    Dim wdt_Row As DataRow = wdt_table.NewRow
                    Dim ls_sql As String
                    Dim wdt_Resultname As String

                    ls_sql = "SELECT tName FROM Team" & _
                             " WHERE tID=" & TeamID

                    wdt_Resultname = clsDataStore.Access.GetSingleValue(ls_sql)

                    wdt_Row("tID") = TeamID
                    wdt_Row("tName") = wdt_Resultname
                    wdt_table.Rows.Add(wdt_Row)

                    cboTeam.SelectedValue = TeamID
                    ' This flag records that the combo's list now holds a row added here, rather
                    ' than only its loaded rows.
                    wb_Reload_Team = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Works the same way as wp_SetCbo_Team, but for the creator combo: an employee missing from
    ''' the list is fetched by empID and appended as an empID/empName row, and wb_Reload_CreatedBy
    ''' is set.
    ''' </summary>
    Private Sub wp_SetCboCreatedBy(ByVal EmployeeID As Long)
        Me.Cursor = Cursors.WaitCursor

        Try
            If EmployeeID = 0 Then
                cboCreatedBy.SelectedValue = 0
            Else
                cboCreatedBy.SelectedValue = EmployeeID
                If cboCreatedBy.SelectedIndex = -1 Then
                    Dim wdt_table As DataTable = cboCreatedBy.DataSource
                    Dim wdt_Row As DataRow = wdt_table.NewRow
                    Dim ls_sql As String
                    Dim wdt_Resultname As String

                    ls_sql = "SELECT empName FROM Employee" & _
                             " WHERE empID=" & EmployeeID
                    wdt_Resultname = clsDataStore.Access.GetSingleValue(ls_sql)
                    wdt_Row("empID") = EmployeeID
                    wdt_Row("empName") = wdt_Resultname
                    wdt_table.Rows.Add(wdt_Row)

                    cboCreatedBy.SelectedValue = EmployeeID
                    wb_Reload_CreatedBy = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The Elite edition handles four calling menus. Any other edition handles only My and Org, so
    ''' other menus leave the icon and title unchanged.
    ''' </summary>
    Private Sub wp_SetIcon()

        Me.Cursor = Cursors.WaitCursor

        Try
            If lg_Edition = ge_Edition.Elite Then

                Select Case CallingMenu
                    Case CallingMenuList.My
                        tspIcon.Image = My.Resources.MyMenu2018
                        tspIcon.ToolTipText = "My"
                        tsptitle.Text = "My Quotation" & vbNewLine & ws_Title_empName & " (" & ws_Title_TeamName & ")"
                    Case CallingMenuList.Team
                        tspIcon.Image = My.Resources.Team2022
                        tspIcon.ToolTipText = "Team"

                        ' Both checks can pass. The employee check runs second, so when the team
                        ' and employee IDs are both non-zero, the employee title wins.
                        If wl_Title_TeamID <> 0 Then
                            tsptitle.Text = "Team Quotation" & vbNewLine & ws_Title_TeamName & " (All Employees)"
                        End If

                        If wl_Title_empID <> 0 Then
                            tsptitle.Text = "Team Quotation" & vbNewLine & ws_Title_empName & " (" & ws_Title_TeamName & ")"
                        End If

                    Case CallingMenuList.Coordinator
                        tspIcon.Image = My.Resources.Coordinator2022
                        tspIcon.ToolTipText = "Coordinator"
                        tsptitle.Text = "Coordinator Quotation" & vbNewLine & ws_Title_empName & " (" & ws_Title_TeamName & ")"
                    Case CallingMenuList.Org
                        tspIcon.Image = My.Resources.OrgMenu2018a
                        tspIcon.ToolTipText = "Organization"

                        ' -1/-1 means the whole organisation. A team of 0 or more with employee 0
                        ' means a whole team. Any other employee of 0 or more gives an employee
                        ' title, because 0 was already caught above. A team of -1 with an employee
                        ' other than -1 matches no branch and leaves the title unchanged.
                        If wl_Title_TeamID = -1 And wl_Title_empID = -1 Then
                            tsptitle.Text = "Organization Quotation" & vbNewLine & " - ALL - "
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID = 0 Then
                            tsptitle.Text = "Organization Quotation" & vbNewLine & ws_Title_TeamName & " (All Employees)"
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID >= 0 Then
                            tsptitle.Text = "Organization Quotation" & vbNewLine & ws_Title_empName & " (" & ws_Title_TeamName & ")"
                        End If

                End Select

            Else
                Select Case CallingMenu
                    Case CallingMenuList.My
                        tspIcon.Image = My.Resources.MyMenu2018
                        tspIcon.ToolTipText = "My"
                        tsptitle.Text = "My Quotation " & vbNewLine & ws_Title_empName
                    Case CallingMenuList.Org
                        tspIcon.Image = My.Resources.OrgMenu2018a
                        tspIcon.ToolTipText = "Organization"

                        If wl_Title_empID = -1 Then
                            tsptitle.Text = "Organization Quotation" & vbNewLine & " - ALL - "
                        ElseIf wl_Title_empID >= 0 Then
                            tsptitle.Text = "Organization Quotation" & vbNewLine & ws_Title_empName
                        End If

                End Select

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow


    End Sub

    ''' <summary>
    ''' Finds a quotation by the number typed in the box, limited to what the calling menu may see,
    ''' and loads it; if none is found, starts a new quotation with that number.
    ''' </summary>
    Private Sub wp_RetrieveByNumber()

        Me.Cursor = Cursors.WaitCursor

        Dim ll_qhID As Long
        Try
            Dim ls_sql As String
            Dim wdt_Quotation As New DataTable
            Dim wl_Ref As Long

            ' The typed text is converted to a Long implicitly. Text such as the "auto"
            ' placeholder set by wp_New throws here, and the Catch reports it.
            wl_Ref = txtQuotno.Text

            'Retrieve Quotation ID - By checking if Quotation Number Exist
            ls_sql = " SELECT  qhID, empID, tID FROM QuotationHeader " & _
                     " WHERE qhNo = " & wl_Ref
            ' Example: from the Team menu with team 3 and employee 0, looking up number 15 gives
            ' "WHERE qhNo = 15 AND tID =3". For My and Coordinator, the team filter is skipped
            ' when the team ID is -1.
            If lg_Edition = ge_Edition.Elite Then
                Select Case CallingMenu
                    Case CallingMenuList.My
                        ls_sql &= " AND empID =" & wl_Title_empID
                        If wl_Title_TeamID <> -1 Then
                            ls_sql &= " AND tID =" & wl_Title_TeamID & " "
                        End If
                    Case CallingMenuList.Coordinator
                        ls_sql &= " AND empID =" & wl_Title_empID
                        If wl_Title_TeamID <> -1 Then
                            ls_sql &= " AND tID =" & wl_Title_TeamID & " "
                        End If
                    Case CallingMenuList.Team
                        If wl_Title_empID = 0 Then
                            ls_sql &= " AND tID =" & wl_Title_TeamID
                        Else
                            ls_sql &= " AND tID =" & wl_Title_TeamID
                            ls_sql &= " AND empID=" & wl_Title_empID
                        End If
                    Case CallingMenuList.Org
                        ' The Org menu with -1 for both employee and team leaves the query without
                        ' any employee or team filter.
                        If wl_Title_empID = -1 And wl_Title_TeamID = -1 Then
                            ls_sql = ls_sql
                        Else

                            If wl_Title_empID = 0 Then
                                ls_sql &= " AND tID =" & wl_Title_TeamID
                            Else
                                ls_sql &= " AND tID =" & wl_Title_TeamID
                                ls_sql &= " AND empID=" & wl_Title_empID
                            End If

                        End If
                End Select
            Else
                ' Outside the Elite edition, only the My menu limits the lookup to the title
                ' employee; Org searches every quotation.
                If CallingMenu = CallingMenuList.My Then
                    ls_sql &= " AND empID =" & wl_Title_empID
                End If
            End If

            ' This single-argument form returns a new table. If several headers match, only the
            ' first row is used.
            wdt_Quotation = clsDataStore.Access.FillStatement(ls_sql)
            If wdt_Quotation.Rows.Count > 0 Then
                If IsDBNull(wdt_Quotation.Rows(0)("qhID")) Then
                    ' A null header ID becomes 0 and is still passed on to wp_RetrieveByID, which
                    ' then looks up header 0.
                    ll_qhID = 0
                Else
                    ll_qhID = wdt_Quotation.Rows(0)("qhID")
                End If

                ' The form is cleared before loading, so values from the previous quotation are
                ' not mixed into the retrieved one.
                wp_Clear()
                wp_RetrieveByID(ll_qhID)
                ' The number is selected again so the user can type the next number over it.
                txtQuotno.SelectAll()
            Else
                ' The message depends on the menu: a scoped search says the quotation may exist
                ' but be out of reach, and an unscoped one only says it does not exist.
                If lg_Edition = ge_Edition.Elite Then
                    Select Case CallingMenu
                        Case CallingMenuList.My
                            MsgBox("Quotation. " & wl_Ref & vbNewLine & "Does not Exist!" & vbNewLine & "       Or " & vbNewLine & "Quotation is not assigned to you.", MsgBoxStyle.Information, "QuotationTracker")
                        Case CallingMenuList.Coordinator
                            MsgBox("Quotation. " & wl_Ref & vbNewLine & "Does not Exist!" & vbNewLine & "       Or " & vbNewLine & "Quotation is not assigned to selected employee.", MsgBoxStyle.Information, "QuotationTracker")
                        Case CallingMenuList.Team
                            MsgBox("Quotation. " & wl_Ref & vbNewLine & "Does not Exist!" & vbNewLine & "      Or " & vbNewLine & "You are not authorised to view this quotation.", MsgBoxStyle.Information, "QuotationTracker")
                        Case CallingMenuList.Org
                            ' With the whole organisation in scope (-1/-1), the message gives no number
                            ' and makes no mention of authorisation.
                            If wl_Title_empID = -1 And wl_Title_TeamID = -1 Then
                                MsgBox("Quotation. " & "Does not Exist!", MsgBoxStyle.Information, "QuotationTracker")
                            Else
                                MsgBox("Quotation. " & wl_Ref & vbNewLine & "Does not Exist!" & vbNewLine & "       Or " & vbNewLine & "You are not authorised to view this quotation.", MsgBoxStyle.Information, "QuotationTracker")
                            End If
                    End Select
                Else 'Classic
                    If CallingMenu = CallingMenuList.My Then
                        MsgBox("Quotation. " & wl_Ref & vbNewLine & "Does not Exist!" & vbNewLine & "       Or " & vbNewLine & "You are not authorised to view this quotation.", MsgBoxStyle.Information, "QuotationTracker")
                    Else
                        MsgBox("Quotation. " & "Does not Exist!", MsgBoxStyle.Information, "QuotationTracker")
                    End If
                End If

                ' The missing number is kept, so the new quotation starts with the number the user
                ' typed.
                wp_New(wl_Ref)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow


    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            ' wp_New has its own Try, so this outer Catch only sees errors that escape it.
            wp_New()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' The order matters. wl_qhID is set to 0 to mark the form as unsaved, wp_Clear empties it,
    ''' "auto" is put in the number box, and a non-zero QuotationNumber replaces it.
    ''' wp_set_Quotation_OnLoad runs last, after the team combo has been refilled.
    ''' </summary>
    Private Sub wp_New(Optional ByVal QuotationNumber As Long = 0)
        Me.Cursor = Cursors.WaitCursor
        Try
            wl_qhID = 0
            wp_Clear()

            txtQuotno.Text = "auto"
            cboCustomer.Enabled = True

            ' Clears the grid selection so no earlier row stays highlighted while the new
            ' quotation is entered.
            grdQuotation.ClearSelection()


            utcQuotation.Tabs.Item("QuotGeneral").Selected = True
            ' Error marks left on the team and creator combos by an earlier check are cleared.
            errProvider.SetError(cboTeam, "")
            errProvider.SetError(cboCreatedBy, "")

            If lg_Edition = ge_Edition.Standard Then
                ' Only the Standard edition fills in the terms lines as soon as a new quotation
                ' starts.
                wp_Add_TermsDetails_Standard()
            End If
            wp_Fill_combo_Team_Common() 'Worked to load combo on new and to maintain creator's team
            If Not QuotationNumber = 0 Then
                ' A number of 0 means "no number given", so the "auto" placeholder stays in that
                ' case.
                txtQuotno.Text = QuotationNumber
                txtQuotno.SelectAll()
            End If
            wp_set_Quotation_OnLoad()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

End Class
