' Lets the user pick one open lead (an Enquiry row) and hand its ID back to the quotation form
' that opened this window. The opener sets CallingMenu, pTitle_EmpID and pTitle_TeamID before the
' form loads, because wp_Fill and wp_Search both read them to decide which employee and team
' filters go into the lead query. On load, wp_Fill binds the grid, then wp_LeadTableStyles formats
' the columns, then the two "search by" drop-downs are built. A draggable search panel gathers
' extra criteria for wp_Search. OK or Ctrl+O runs wf_Isvalid and then wp_Save, which passes the
' chosen enqID to the calling form's wp_RetrieveBy_LeadID and closes this window.
Imports System.ComponentModel
Imports System.IO.File
Imports System.Drawing.Drawing2D
Public Class frmQuotationShowLead
    Implements ITransaction
#Region " Declaration "
    ''' <summary>
    ''' Pointer position inside the search panel, recorded on left mouse-down; MouseMove drags the
    ''' panel by measuring how far the pointer has moved from this point.
    ''' </summary>
    Private ll_mloc As Point
    ''' <summary>
    ''' Backing store for CallingMenu, kept as a Long; it holds one of the CallingMenuList values, 1
    ''' to 4.
    ''' </summary>
    Private ll_CalledMenu As Long
    ''' <summary>
    ''' Employee and team IDs supplied by the opener. The filter code treats -1 as "no filter" and 0
    ''' as its own case, so a caller must pass these exact sentinels rather than any other value.
    ''' </summary>
    Private wl_Title_empID As Long
    Private wl_Title_TeamID As Long

    ''' <summary>
    ''' Identifies which quotation screen opened this form. It picks the employee and team filters
    ''' in wp_Fill and wp_Search, and in wp_Save it picks which form receives the chosen lead.
    ''' </summary>
    Enum CallingMenuList
        My = 1
        Organization = 2
        Coordinator = 3
        Team = 4
    End Enum
#End Region

#Region " Properties "
    ''' <summary>
    ''' Converts between the enum and the Long field in both directions; any value outside 1 to 4
    ''' matches no Case in the filter or save code.
    ''' </summary>
    Public Property CallingMenu() As CallingMenuList
        Get
            Return ll_CalledMenu
        End Get
        Set(ByVal Value As CallingMenuList)
            ll_CalledMenu = Value
        End Set
    End Property
    ''' <summary>
    ''' Employee ID the lead list is restricted to under the Enterprise edition; see wl_Title_empID
    ''' for what -1 and 0 mean.
    ''' </summary>
    Public Property pTitle_EmpID() As Long
        Get
            Return wl_Title_empID
        End Get
        Set(ByVal Value As Long)
            wl_Title_empID = Value
        End Set
    End Property
    ''' <summary>
    ''' Team ID the lead list is restricted to under the Enterprise edition; -1 means no team filter
    ''' for My and Coordinator, and it acts as a sentinel in the Organization branches.
    ''' </summary>
    Public Property pTitle_TeamID() As Long
        Get
            Return wl_Title_TeamID
        End Get
        Set(ByVal Value As Long)
            wl_Title_TeamID = Value
        End Set
    End Property
#End Region

#Region "Form Level"
    ''' <summary>
    ''' Applies the window title again on every client-size change, so the title is set on resize as
    ''' well as when the form first appears.
    ''' </summary>
    Private Sub frmQuotationShowLead_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            gp_SetFormTitle(Me, "Link Quotation Lead")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts for the whole form; these are caught here on the form's own KeyDown
    ''' event.
    ''' </summary>
    Private Sub frmQuotationShowLead_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim iAns As Long
        Try
            ' Escape asks for confirmation before closing; MsgBox returns 6 when the user answers
            ' Yes.
            If e.KeyValue = Windows.Forms.Keys.Escape Then
                iAns = MsgBox("Do you wish to close the window ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "QuotationTracker")
                If iAns = 6 Then  'Vb.yes
                    wp_Close()
                End If
            End If

            ' Ctrl+O and Ctrl+F do the same work as the OK and search buttons, but only while that
            ' button is both enabled and visible, so the shortcut never gets past a button that
            ' has been switched off.
            If e.Control Then
                Select Case e.KeyData
                    Case Keys.O Or Keys.Control
                        If (btnOk.Enabled = True And btnOk.Visible = True) Then
                            wp_Ok()
                        End If
                    Case Keys.F Or Keys.Control
                        If (btnShowSearch.Enabled = True And btnShowSearch.Visible = True) Then
                            wp_ShowSearch_Customer()
                        End If
                End Select
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' The order of these calls matters. wp_Fill must bind the grid first, because
    ''' wp_LeadTableStyles reaches columns by index and needs them to exist. The two search-field
    ''' lists are filled afterwards.
    ''' </summary>
    Private Sub frmQuotationShowLead_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Icon = My.Resources.ST_Bg_Icon
            wp_Fill()
            wp_LeadTableStyles()
            wp_FillSearch_Text()
            wp_FillSearch_Combo()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#Region "Search"

    ''' <summary>
    ''' Rebuilds the lead query from the caller's employee and team filters plus the search panel's
    ''' criteria, rebinds the grid and formats it again. Invalid input puts an error icon on the
    ''' control at fault and stops the search.
    ''' </summary>
    Private Sub wp_Search()
        Me.Cursor = Cursors.WaitCursor
        Dim cquotation As ClsConditionBuilder
        Dim mstrCommand As String
        Try
            cquotation = New ClsConditionBuilder

            ' Each early Exit Sub below leaves through this inner Try, so its Finally still puts
            ' the cursor back to an arrow even though the last line of the method is skipped.
            Try
                Me.Cursor = Cursors.WaitCursor

                ''''' IF TextCustomer No String is Empty then Search with Customer No

                If txtSearchLeadNo.Text <> "" And Not IsNumeric(txtSearchLeadNo.Text) Then
                    ' Reached when the lead-number box holds text that is not numeric; the search
                    ' stops here before any query is built.
                    errShowLead.SetError(txtSearchLeadNo, "Please enter Numeric value")
                    Exit Sub
                Else : errShowLead.SetError(txtSearchLeadNo, "")
                End If

                ' Both queries return the same twelve columns in the same order. The
                ' non-Enterprise version puts the literal '' AS Team in place of the team name so
                ' that the column positions used by wp_LeadTableStyles still line up. enqID is
                ' selected twice: once for a hidden key column and once for the visible lead
                ' number.
                If lg_Edition = EnmEdition.Enterprise Then ' For Enterprise
                    mstrCommand = " SELECT Enquiry.enqID, Enquiry.enqID, Enquiry.enqDate, Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAddress,Enquiry.enqTelephone, " & _
                                                " Enquiry.enqMoblie, Enquiry.enqEmail, ucRegion.usrcName, Team.tName , Employee.empName FROM ((Enquiry LEFT JOIN Employee ON Enquiry.empID = Employee.empID) " & _
                                                " LEFT JOIN usrChild AS ucRegion ON ucRegion.usrcID=Enquiry.enqRegion_usrcID) " & _
                                                " LEFT JOIN Team ON Team.tID=Enquiry.tID "
                Else
                    mstrCommand = " SELECT Enquiry.enqID, Enquiry.enqID, Enquiry.enqDate, Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAddress,Enquiry.enqTelephone, " & _
                                               " Enquiry.enqMoblie, Enquiry.enqEmail, ucRegion.usrcName, '' AS Team, Employee.empName  FROM (Enquiry LEFT JOIN Employee ON Enquiry.empID = Employee.empID) " & _
                                               " LEFT JOIN usrChild AS ucRegion ON ucRegion.usrcID=Enquiry.enqRegion_usrcID"
                End If
                ' From here on, filters go into the builder as conditions rather than being added
                ' to the SQL text.
                cquotation.BaseQuery = mstrCommand

                ' Enterprise filters follow the same rules as wp_Fill. For My and Coordinator, the
                ' employee is always matched and the team is matched unless the team ID is -1. For
                ' Team, the team is always matched and the employee is matched only when its ID is
                ' not 0. For Organization, for example, TeamID 3 with EmpID 0 adds only tID = 3,
                ' while TeamID 3 with EmpID 7 adds both tID = 3 and empid = 7.
                If lg_Edition = EnmEdition.Enterprise Then
                    Select Case CallingMenu
                        Case CallingMenuList.My
                            cquotation.Add("Enquiry.empid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_empID)
                            If Not wl_Title_TeamID = -1 Then
                                cquotation.Add("Enquiry.tID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_TeamID)
                            End If
                        Case CallingMenuList.Coordinator
                            cquotation.Add("Enquiry.empid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_empID)
                            If Not wl_Title_TeamID = -1 Then
                                cquotation.Add("Enquiry.tID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_TeamID)
                            End If
                        Case CallingMenuList.Team
                            If wl_Title_empID = 0 Then
                                cquotation.Add("Enquiry.tID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_TeamID)
                            Else
                                cquotation.Add("Enquiry.empid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_empID)
                                cquotation.Add("Enquiry.tID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_TeamID)
                            End If
                        Case CallingMenuList.Organization
                            If wl_Title_empID = -1 And wl_Title_TeamID = -1 Then
                                mstrCommand = mstrCommand & " Where 1 = 1 "
                            ElseIf wl_Title_TeamID = 0 And wl_Title_empID = 0 Then
                                cquotation.Add("Enquiry.tID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_TeamID)
                            ElseIf wl_Title_TeamID = 0 And wl_Title_empID >= 0 Then
                                cquotation.Add("Enquiry.tID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_TeamID)
                                cquotation.Add("Enquiry.empid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_empID)
                            ElseIf wl_Title_TeamID > 0 And wl_Title_empID = 0 Then
                                cquotation.Add("Enquiry.tID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_TeamID)
                            ElseIf wl_Title_TeamID > 0 And wl_Title_empID > 0 Then
                                cquotation.Add("Enquiry.tID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_TeamID)
                                cquotation.Add("Enquiry.empid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_empID)
                            End If
                    End Select
                Else
                    ' In the other editions the caller's title IDs are ignored; only the My menu
                    ' restricts the list, and it uses the global gl_EmpID.
                    If CallingMenu = CallingMenuList.My Then
                        cquotation.Add("Enquiry.empid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID)
                    End If
                End If

                ' Each filled-in box adds one condition to the same builder, so the criteria
                ' stack. For example, lead number 42 plus name "Acme" adds both enqID = 42 and
                ' enqName contains Acme. An empty box only clears its error icon.
                If txtSearchLeadNo.Text <> "" Then
                    If HasSpecialChr(txtSearchLeadNo.Text) = True Then
                        errShowLead.SetError(txtSearchLeadNo, "A search string cannot contain any of the following characters:" & vbCrLf & "',*,[,]")
                        Exit Sub
                    Else : errShowLead.SetError(txtSearchLeadNo, "")
                        ' Single quotes are doubled, as in an SQL string literal, before the text
                        ' reaches the builder.
                        cquotation.Add("enqID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, txtSearchLeadNo.Text.Replace("'", "''"))
                    End If
                Else
                    errShowLead.SetError(txtSearchLeadNo, "")
                End If

                If txtSName.Text <> "" Then
                    If HasSpecialChr(txtSName.Text) = True Then
                        errShowLead.SetError(txtSName, "Search Criteria does not allow following characters:" & vbCrLf & "',*,[,]")
                        Exit Sub
                    Else : errShowLead.SetError(txtSName, "")
                        cquotation.Add("Enquiry.enqName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSName.Text.Replace("'", "''"))
                    End If
                Else
                    errShowLead.SetError(txtSName, "")
                End If

                If txtSearchValue.Text <> "" Then
                    If HasSpecialChr(txtSearchValue.Text) = True Then
                        errShowLead.SetError(txtSearchValue, "A search string cannot contain any of the following characters:" & vbCrLf & "',*,[,]")
                        Exit Sub
                    Else : errShowLead.SetError(txtSearchValue, "")
                        ' The cases 1 to 8 are the ID values from the table built in
                        ' wp_FillSearch_Text. When no field is chosen, SelectedValue is Nothing,
                        ' no Case matches, and the typed text is ignored.
                        Select Case cboSearchText.SelectedValue
                            Case 1
                                cquotation.Add("Enquiry.enqContactPerson", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"))
                            Case 2
                                cquotation.Add("Enquiry.enqAddress", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"))
                            Case 3
                                cquotation.Add("Enquiry.enqTelephone", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"))
                            Case 4
                                cquotation.Add("Enquiry.enqMoblie", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"))
                            Case 5
                                cquotation.Add("Enquiry.enqEmail", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"))
                            Case 6
                                cquotation.Add("Enquiry.enqWebsite", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"))
                            Case 7
                                cquotation.Add("Enquiry.enqRefferredBy", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"))
                            Case 8
                                cquotation.Add("Enquiry.enqRemarks", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"))
                        End Select
                    End If
                End If

                ' This filter applies only when a value has actually been picked in the value
                ' drop-down. Choosing (none) in cboSearchCombo clears that pick, so the filter
                ' drops out.
                If Not (IsNothing(cboSearchValue.SelectedValue)) Then

                    Select Case cboSearchCombo.SelectedValue
                        Case 1 ' Customer
                            cquotation.Add("Enquiry.cusID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue)
                        Case 2 ' Customer Type
                            cquotation.Add("Enquiry.enqCustType_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue)
                        Case 3 ' Region
                            cquotation.Add("Enquiry.enqRegion_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue)
                        Case 4 ' Lead Type
                            cquotation.Add("Enquiry.enqType_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue)
                        Case 5 ' Source
                            cquotation.Add("Enquiry.enqSource_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue)
                        Case 6 ' Priority
                            cquotation.Add("Enquiry.enqPriority_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue)
                        Case 7 ' Lead Stage
                            cquotation.Add("Enquiry.enqStage_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue)
                        Case 8 ' Employee
                            cquotation.Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue)
                    End Select

                End If
                ' Fixed rules are appended after whatever the builder produced: the lead must have
                ' an employee ID above 0 and a status ID of 0. Newest leads come first, by
                ' descending enqID.
                mstrCommand = cquotation.GetQuery
                mstrCommand = mstrCommand & " AND Enquiry.empID > 0 AND Enquiry.enqStatus_syscID =0 " _
                      & "ORDER BY Enquiry.enqID Desc "

                ' A new data source replaces the grid's columns, so the styles are applied again
                ' right after binding.
                grdLead.DataSource = clsDataStore.Access.FillStatement(mstrCommand)
                Me.wp_LeadTableStyles()
                ' Clearing the current cell leaves no row selected, so wf_Isvalid rejects OK until
                ' the user clicks a lead.
                grdLead.CurrentCell = Nothing

                ' This is the only place the grid's "No Lead found" or "Select a Lead" error icon
                ' is cleared.
                errShowLead.SetError(grdLead, "")
                Me.Cursor = Cursors.Arrow
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Finally
                Me.Cursor = Cursors.Arrow
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub
#End Region

    ''' <summary>
    ''' Builds the list of lookup fields that can be searched by a chosen value. The ID values 1 to
    ''' 8 here must match the Case numbers in wp_Search and cboSearchCombo_SelectionChangeCommitted.
    ''' </summary>
    Private Sub wp_FillSearch_Combo()
        Me.Cursor = Cursors.WaitCursor
        Dim drow As DataRow
        Dim tbl As New DataTable

        Try
            '''' Show Customer No
            tbl.Columns.Add().ColumnName = "ID"
            ' Columns added without a type hold strings, so each ID is stored as text. The numeric
            ' Case tests elsewhere depend on VB converting that text to a number when it compares.
            tbl.Columns.Add().ColumnName = "SearchByCombo"

            drow = tbl.NewRow
            drow("ID") = 0
            drow("SearchByCombo") = "(none)"
            tbl.Rows.Add(drow)
            drow = Nothing

            drow = tbl.NewRow
            drow("ID") = 1
            drow("SearchByCombo") = "Customer"
            tbl.Rows.Add(drow)
            drow = Nothing

            drow = tbl.NewRow
            drow("ID") = 2
            drow("SearchByCombo") = "Customer Type"
            tbl.Rows.Add(drow)
            drow = Nothing

            drow = tbl.NewRow
            drow("ID") = 3
            drow("SearchByCombo") = "Region"
            tbl.Rows.Add(drow)
            drow = Nothing

            drow = tbl.NewRow
            drow("ID") = 4
            drow("SearchByCombo") = "Lead Type"
            tbl.Rows.Add(drow)
            drow = Nothing

            drow = tbl.NewRow
            drow("ID") = 5
            drow("SearchByCombo") = "Source"
            tbl.Rows.Add(drow)
            drow = Nothing

            drow = tbl.NewRow
            drow("ID") = 6
            drow("SearchByCombo") = "Priority"
            tbl.Rows.Add(drow)
            drow = Nothing

            drow = tbl.NewRow
            drow("ID") = 7
            drow("SearchByCombo") = "Stage"
            tbl.Rows.Add(drow)
            drow = Nothing

            drow = tbl.NewRow
            drow("ID") = 8
            drow("SearchByCombo") = "Assigned To"
            tbl.Rows.Add(drow)
            drow = Nothing

            ' ToTable makes a copy whose rows are physically in alphabetical order of the display
            ' text. The IDs travel with their rows, so sorting never changes which filter an entry
            ' selects.
            tbl.DefaultView.Sort = "SearchByCombo ASC"
            tbl = tbl.DefaultView.ToTable
            ' The edition decides which EnmSearchCombo entries are passed to
            ' gp_RemoveRow_SearchCombo. Enterprise has no Case here, so its list is left as built.
            Select Case lg_Edition

                Case EnmEdition.Team
                    Call gp_RemoveRow_SearchCombo(tbl, EnmSearchCombo.Customer)
                    Call gp_RemoveRow_SearchCombo(tbl, EnmSearchCombo.CustomerType)
                    Call gp_RemoveRow_SearchCombo(tbl, EnmSearchCombo.Region)
                    Call gp_RemoveRow_SearchCombo(tbl, EnmSearchCombo.LeadType)
                    Call gp_RemoveRow_SearchCombo(tbl, EnmSearchCombo.Priority)
                    Call gp_RemoveRow_SearchCombo(tbl, EnmSearchCombo.LeadStage)
                    Call gp_RemoveRow_SearchCombo(tbl, EnmSearchCombo.AssignedTo)

                Case EnmEdition.TeamADM
                    Call gp_RemoveRow_SearchCombo(tbl, EnmSearchCombo.CustomerType)
                    Call gp_RemoveRow_SearchCombo(tbl, EnmSearchCombo.Region)
                    Call gp_RemoveRow_SearchCombo(tbl, EnmSearchCombo.LeadType)
                    Call gp_RemoveRow_SearchCombo(tbl, EnmSearchCombo.Priority)
                    Call gp_RemoveRow_SearchCombo(tbl, EnmSearchCombo.LeadStage)
                    Call gp_RemoveRow_SearchCombo(tbl, EnmSearchCombo.AssignedTo)

                Case EnmEdition.AllAccess
                    Call gp_RemoveRow_SearchCombo(tbl, EnmSearchCombo.LeadType)
                    Call gp_RemoveRow_SearchCombo(tbl, EnmSearchCombo.AssignedTo)

                Case EnmEdition.OrgADM
                    Call gp_RemoveRow_SearchCombo(tbl, EnmSearchCombo.LeadType)
                    Call gp_RemoveRow_SearchCombo(tbl, EnmSearchCombo.AssignedTo)

            End Select

            cboSearchCombo.DataSource = tbl
            cboSearchCombo.ValueMember = "ID"
            cboSearchCombo.DisplayMember = "SearchByCombo"
            ' Binding a data source to a combo box selects the first item by default; setting the
            ' index to -1 starts the list with nothing chosen.
            cboSearchCombo.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Every close path goes through here: the Escape confirmation, the Close button, and nothing
    ''' else. wp_Save calls Me.Close itself.
    ''' </summary>
    Private Sub wp_Close()
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub btnShowSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowSearch.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_ShowSearch_Customer()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Toggles the search panel. When it opens, it is placed 600 pixels left of the toolbar's right
    ''' edge and 10 pixels below its top, and focus goes to the lead-number box. When it hides,
    ''' focus first moves to the grid so it does not stay on a control that is about to disappear.
    ''' </summary>
    Private Sub wp_ShowSearch_Customer()
        Me.Cursor = Cursors.WaitCursor

        Try
            If uegbSearchQuotShowLead.Visible = False Then
                uegbSearchQuotShowLead.Visible = True
                uegbSearchQuotShowLead.Expanded = True

                uegbSearchQuotShowLead.Location = New Point((Me.tlStripShowLead.Right - 600), (Me.tlStripShowLead.Top + 10))
                txtSearchLeadNo.Focus()
            Else
                grdLead.Focus()
                uegbSearchQuotShowLead.Visible = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Ok()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Shared by the OK button and Ctrl+O; nothing is handed back unless validation passes.
    ''' </summary>
    Private Sub wp_Ok()
        Me.Cursor = Cursors.WaitCursor
        Try
            If wf_Isvalid() = True Then
                wp_Save()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Returns False and puts an error icon on the grid when the grid is empty or when no row is
    ''' current. Because the grid is left without a current cell after every load or search, the
    ''' user must click a row first.
    ''' </summary>
    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Me.Cursor = Cursors.WaitCursor

        Try

            If grdLead.RowCount = 0 Then
                errShowLead.SetError(grdLead, "No Lead found")
                wf_Isvalid = False
                Exit Function
            ElseIf grdLead.CurrentRow Is Nothing Then
                errShowLead.SetError(grdLead, "Select a Lead")
                wf_Isvalid = False
                Exit Function
            End If

            wf_Isvalid = True
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Reads enqID from the current row and passes it to the form that matches CallingMenu, then
    ''' closes. If CallingMenu matches none of the four cases, the window still closes without
    ''' passing anything.
    ''' </summary>
    Private Sub wp_Save()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim iLeadID As Long
            If grdLead.RowCount > 0 Then
                ' The hidden key column is read by name. wf_Isvalid has already checked that the
                ' grid has rows and a current row.
                iLeadID = CType(grdLead("enqID", grdLead.CurrentRow.Index).Value, Long)
            End If
            Select Case CallingMenu
                Case CallingMenuList.My
                    ObjfrmMy_Quotation.wp_RetrieveBy_LeadID(iLeadID)
                Case CallingMenuList.Coordinator
                    go_FrmQuotation_Coordinator.wp_RetrieveBy_LeadID(iLeadID)
                Case CallingMenuList.Team
                    go_FrmQuotation_Team.wp_RetrieveBy_LeadID(iLeadID)
                Case CallingMenuList.Organization
                    ObjfrmOrg_Quotation.wp_RetrieveBy_LeadID(iLeadID)
            End Select
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' These ITransaction members have empty bodies; calling them does nothing on this form.
    ''' </summary>
    Public Sub wp_Add() Implements ITransaction.wp_Add
    End Sub
    Public Sub wp_Clear() Implements ITransaction.wp_Clear
    End Sub

    Public Sub wp_Delete() Implements ITransaction.wp_Delete
    End Sub
    Public Sub wp_Edit() Implements ITransaction.wp_Edit
    End Sub
    ''' <summary>
    ''' Loads the full lead list for the caller's filters, with no search criteria. It runs on load
    ''' and when Show All is clicked. Unlike wp_Search, it writes the Enterprise filters straight
    ''' into the SQL text.
    ''' </summary>
    Public Sub wp_Fill() Implements ITransaction.wp_Fill
        Me.Cursor = Cursors.WaitCursor
        Dim cquotation As ClsConditionBuilder
        Dim mstrCommand As String
        Try
            cquotation = New ClsConditionBuilder

            If lg_Edition = EnmEdition.Enterprise Then 'For Enterprise
                ' For Organization with team 0, the extra join to TEAM on empID, with WHERE
                ' Team.empID IS NULL, keeps only leads whose employee does not appear as the empID
                ' of any Team row. This query already has a WHERE clause; the team name still
                ' comes from the second alias, t.
                If CallingMenu = CallingMenuList.Organization And pTitle_TeamID = 0 Then
                    mstrCommand = " SELECT Enquiry.enqID, Enquiry.enqID, Enquiry.enqDate, Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAddress,Enquiry.enqTelephone, " & _
                                                " Enquiry.enqMoblie, Enquiry.enqEmail, ucRegion.usrcName, t.tName, Employee.empName " & _
                                                " FROM (((Enquiry LEFT JOIN Employee ON Enquiry.empID = Employee.empID) " & _
                                                " LEFT JOIN usrChild AS ucRegion ON ucRegion.usrcID=Enquiry.enqRegion_usrcID) " & _
                                                " LEFT JOIN TEAM ON Team.empID=Enquiry.empID) " & _
                                                " LEFT JOIN TEAM AS t ON t.tID=Enquiry.tID " & _
                                                " WHERE Team.empID IS NULL "
                Else
                    mstrCommand = " SELECT Enquiry.enqID, Enquiry.enqID, Enquiry.enqDate, Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAddress,Enquiry.enqTelephone, " & _
                                                " Enquiry.enqMoblie, Enquiry.enqEmail, ucRegion.usrcName, t.tName, Employee.empName " & _
                                                " FROM ((Enquiry LEFT JOIN Employee ON Enquiry.empID = Employee.empID) " & _
                                                " LEFT JOIN usrChild AS ucRegion ON ucRegion.usrcID=Enquiry.enqRegion_usrcID) " & _
                                                " LEFT JOIN TEAM AS t ON t.tID=Enquiry.tID "
                End If
            Else
                mstrCommand = " SELECT Enquiry.enqID, Enquiry.enqID, Enquiry.enqDate, Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAddress,Enquiry.enqTelephone, " & _
                                               " Enquiry.enqMoblie, Enquiry.enqEmail, ucRegion.usrcName, '' AS Team, Employee.empName " & _
                                               " FROM (Enquiry LEFT JOIN Employee ON Enquiry.empID = Employee.empID) " & _
                                               " LEFT JOIN usrChild AS ucRegion ON ucRegion.usrcID=Enquiry.enqRegion_usrcID "
            End If

            ' How each filter is joined depends on the base query. For example, Team with EmpID 0
            ' and TeamID 5 appends " WHERE Enquiry.tID =5", and with EmpID 9 it also appends " AND
            ' Enquiry.empID=9".
            If lg_Edition = EnmEdition.Enterprise Then
                Select Case CallingMenu
                    Case CallingMenuList.Coordinator
                        mstrCommand = mstrCommand & " WHERE Enquiry.empID =" & wl_Title_empID
                        If Not wl_Title_TeamID = -1 Then
                            mstrCommand = mstrCommand & " AND Enquiry.tID =" & wl_Title_TeamID & " "
                        End If
                    Case CallingMenuList.My
                        mstrCommand = mstrCommand & " WHERE Enquiry.empID =" & wl_Title_empID
                        If Not wl_Title_TeamID = -1 Then
                            mstrCommand = mstrCommand & " AND Enquiry.tID =" & wl_Title_TeamID & " "
                        End If
                    Case CallingMenuList.Team
                        If wl_Title_empID = 0 Then
                            mstrCommand = mstrCommand & " WHERE Enquiry.tID =" & wl_Title_TeamID
                        Else
                            mstrCommand = mstrCommand & " WHERE Enquiry.tID =" & wl_Title_TeamID
                            mstrCommand = mstrCommand & " AND Enquiry.empID=" & wl_Title_empID
                        End If
                    ' The Organization branches use AND exactly when TeamID is 0, because only
                    ' then does the base query above already end in a WHERE clause. When both IDs
                    ' are -1, "Where 1 = 1" opens a clause that matches every row.
                    Case CallingMenuList.Organization
                        If wl_Title_empID = -1 And wl_Title_TeamID = -1 Then
                            mstrCommand = mstrCommand & " Where 1 = 1 "
                        ElseIf wl_Title_TeamID = 0 And wl_Title_empID = 0 Then
                            mstrCommand = mstrCommand & " AND Enquiry.tID= " & wl_Title_TeamID
                        ElseIf wl_Title_TeamID = 0 And wl_Title_empID >= 0 Then
                            mstrCommand = mstrCommand & " AND Enquiry.tID =" & wl_Title_TeamID
                            mstrCommand = mstrCommand & " AND Enquiry.empID=" & wl_Title_empID
                        ElseIf wl_Title_TeamID > 0 And wl_Title_empID = 0 Then
                            mstrCommand = mstrCommand & " WHERE Enquiry.tID =" & wl_Title_TeamID
                        ElseIf wl_Title_TeamID > 0 And wl_Title_empID > 0 Then
                            mstrCommand = mstrCommand & " WHERE Enquiry.tID =" & wl_Title_TeamID
                            mstrCommand = mstrCommand & " AND Enquiry.empID=" & wl_Title_empID
                        End If
                End Select
            Else
                ' In the other editions, only the My menu filters, by the global gl_EmpID; this
                ' goes through the builder rather than into the SQL text.
                If CallingMenu = CallingMenuList.My Then
                    cquotation.Add("Enquiry.empid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, gl_EmpID)
                End If
            End If
            ' The base query is set only now, after all the string building above, so the builder
            ' works from the finished text.
            cquotation.BaseQuery = mstrCommand
            mstrCommand = cquotation.GetQuery
            ' These are the same fixed rules as in wp_Search, an employee ID above 0 and a status
            ' of 0, but this list has no ORDER BY clause.
            mstrCommand = mstrCommand & " AND Enquiry.empID > 0 AND Enquiry.enqStatus_syscID =0 "
            grdLead.DataSource = clsDataStore.Access.FillStatement(mstrCommand)
            grdLead.CurrentCell = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Formats the grid's columns by position. The EnmLeadSerach values must match the SELECT
    ''' column order in wp_Fill and wp_Search; changing either side alone would style or hide the
    ''' wrong column.
    ''' </summary>
    Private Sub wp_LeadTableStyles()
        Me.Cursor = Cursors.WaitCursor
        Try
            grdLead.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)
            With grdLead 'DrillDown

                ' The first enqID column is the hidden key read by wp_Save; the second copy is the
                ' visible "Lead No."
                .Columns(EnmLeadSerach.enqID).Visible = False
                .Columns(EnmLeadSerach.enqNo).HeaderText = "Lead No."
                .Columns(EnmLeadSerach.enqNo).ReadOnly = True
                .Columns(EnmLeadSerach.enqNo).Resizable = DataGridViewTriState.True
                .Columns(EnmLeadSerach.enqNo).Width = 110
                .Columns(EnmLeadSerach.enqNo).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(EnmLeadSerach.enqDate).HeaderText = "Date"
                .Columns(EnmLeadSerach.enqDate).ReadOnly = True
                .Columns(EnmLeadSerach.enqDate).Resizable = DataGridViewTriState.True
                .Columns(EnmLeadSerach.enqDate).Width = 100
                .Columns(EnmLeadSerach.enqDate).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(EnmLeadSerach.enqName).HeaderText = "Name"
                .Columns(EnmLeadSerach.enqName).ReadOnly = True
                .Columns(EnmLeadSerach.enqName).Resizable = DataGridViewTriState.True
                .Columns(EnmLeadSerach.enqName).Width = 180
                .Columns(EnmLeadSerach.enqName).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(EnmLeadSerach.enqContactPerson).HeaderText = "Contact Person"
                .Columns(EnmLeadSerach.enqContactPerson).ReadOnly = True
                .Columns(EnmLeadSerach.enqContactPerson).Resizable = DataGridViewTriState.True
                .Columns(EnmLeadSerach.enqContactPerson).Width = 140
                .Columns(EnmLeadSerach.enqContactPerson).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(EnmLeadSerach.enqAddress).HeaderText = "Address"
                .Columns(EnmLeadSerach.enqAddress).ReadOnly = True
                .Columns(EnmLeadSerach.enqAddress).Resizable = DataGridViewTriState.True
                .Columns(EnmLeadSerach.enqAddress).Width = 100
                .Columns(EnmLeadSerach.enqAddress).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(EnmLeadSerach.enqTelPhone).HeaderText = "Telphone"
                .Columns(EnmLeadSerach.enqTelPhone).ReadOnly = True
                .Columns(EnmLeadSerach.enqTelPhone).Resizable = DataGridViewTriState.True
                .Columns(EnmLeadSerach.enqTelPhone).Width = 100
                .Columns(EnmLeadSerach.enqTelPhone).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' Mobile and Region are shown only in the AllAccess, OrgADM and Enterprise
                ' editions, and hidden otherwise. Team is shown only in Enterprise, since the
                ' other editions select an empty placeholder in that position.
                If lg_Edition = EnmEdition.AllAccess _
                    Or lg_Edition = EnmEdition.OrgADM _
                    Or lg_Edition = EnmEdition.Enterprise Then
                    .Columns(EnmLeadSerach.enqMobile).HeaderText = "Mobile"
                    .Columns(EnmLeadSerach.enqMobile).ReadOnly = True
                    .Columns(EnmLeadSerach.enqMobile).Resizable = DataGridViewTriState.True
                    .Columns(EnmLeadSerach.enqMobile).Width = 100
                    .Columns(EnmLeadSerach.enqMobile).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                Else
                    .Columns(EnmLeadSerach.enqMobile).Visible = False
                End If

                .Columns(EnmLeadSerach.enqEmail).HeaderText = "Email"
                .Columns(EnmLeadSerach.enqEmail).ReadOnly = True
                .Columns(EnmLeadSerach.enqEmail).Resizable = DataGridViewTriState.True
                .Columns(EnmLeadSerach.enqEmail).Width = 150
                .Columns(EnmLeadSerach.enqEmail).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                If lg_Edition = EnmEdition.AllAccess _
                    Or lg_Edition = EnmEdition.OrgADM _
                    Or lg_Edition = EnmEdition.Enterprise Then
                    .Columns(EnmLeadSerach.EnqRegion).HeaderText = "Region"
                    .Columns(EnmLeadSerach.EnqRegion).ReadOnly = True
                    .Columns(EnmLeadSerach.EnqRegion).Resizable = DataGridViewTriState.True
                    .Columns(EnmLeadSerach.EnqRegion).Width = 90
                    .Columns(EnmLeadSerach.EnqRegion).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                Else
                    .Columns(EnmLeadSerach.EnqRegion).Visible = False
                End If

                If lg_Edition = EnmEdition.Enterprise Then
                    .Columns(EnmLeadSerach.teaName).HeaderText = "Team"
                    .Columns(EnmLeadSerach.teaName).ReadOnly = True
                    .Columns(EnmLeadSerach.teaName).Resizable = DataGridViewTriState.True
                    .Columns(EnmLeadSerach.teaName).Width = 100
                    .Columns(EnmLeadSerach.teaName).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                Else
                    .Columns(EnmLeadSerach.teaName).Visible = False
                End If


                .Columns(EnmLeadSerach.empName).HeaderText = "Employee"
                .Columns(EnmLeadSerach.empName).ReadOnly = True
                .Columns(EnmLeadSerach.empName).Resizable = DataGridViewTriState.True
                .Columns(EnmLeadSerach.empName).Width = 90
                .Columns(EnmLeadSerach.empName).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

    End Sub

    ''' <summary>
    ''' The drag point is set before the designer builds the controls. The toolbar renderer is
    ''' assigned after InitializeComponent, because tlStripShowLead does not exist until then.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        '***/ This vara for Draging the Box/***
        ll_mloc = New Point

        ' This call is required by the Windows(R) Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        tlStripShowLead.Renderer = New ClsToolbarRenderer

    End Sub

#End Region

#Region "Dragglgg"

    ''' <summary>
    ''' Only a left-button press records the grab point, so dragging is started by the left button
    ''' alone.
    ''' </summary>
    Private Sub uegbSearchQuotShowLead_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles uegbSearchQuotShowLead.MouseDown
        Me.Cursor = Cursors.WaitCursor
        Try
            '***/ This Code for Draging Event/***
            If e.Button = Windows.Forms.MouseButtons.Left Then
                ll_mloc = e.Location
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub uegbSearchQuotShowLead_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles uegbSearchQuotShowLead.MouseMove
        Me.Cursor = Cursors.WaitCursor
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                ' Both points are in the panel's own coordinates, so the difference is how far the
                ' pointer has moved. For example, grabbing at (20,10) and moving to (25,14) shifts
                ' the panel by (5,4), which puts the pointer back at (20,10) within it.
                uegbSearchQuotShowLead.Location += e.Location - ll_mloc
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

#End Region
    ''' <summary>
    ''' Runs the search with whatever the panel currently holds; the results replace the grid
    ''' contents.
    ''' </summary>
    Private Sub btnSerach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSerach.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Search()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Builds the list of free-text fields. The ID values 1 to 8 must match the Case numbers in
    ''' wp_Search, which map them to Enquiry columns such as enqContactPerson and enqRemarks.
    ''' </summary>
    Private Sub wp_FillSearch_Text()
        Me.Cursor = Cursors.WaitCursor
        ''''' Search By Drop Down

        Dim drow As DataRow
        Dim tbl As New DataTable

        Try
            '''' Show Lead No
            tbl.Columns.Add().ColumnName = "ID"
            tbl.Columns.Add().ColumnName = "SearchByText"

            drow = tbl.NewRow
            drow("ID") = 0
            drow("SearchByText") = "(none)"
            tbl.Rows.Add(drow)
            drow = Nothing

            drow = tbl.NewRow
            drow("ID") = 1
            drow("SearchByText") = "Contact Person"
            tbl.Rows.Add(drow)
            drow = Nothing

            drow = tbl.NewRow
            drow("ID") = 2
            drow("SearchByText") = "Address"
            tbl.Rows.Add(drow)
            drow = Nothing

            drow = tbl.NewRow
            drow("ID") = 3
            drow("SearchByText") = "Telephone"
            tbl.Rows.Add(drow)
            drow = Nothing

            drow = tbl.NewRow
            drow("ID") = 4
            drow("SearchByText") = "Mobile"
            tbl.Rows.Add(drow)
            drow = Nothing

            drow = tbl.NewRow
            drow("ID") = 5
            drow("SearchByText") = "Email"
            tbl.Rows.Add(drow)
            drow = Nothing

            drow = tbl.NewRow
            drow("ID") = 6
            drow("SearchByText") = "Website"
            tbl.Rows.Add(drow)
            drow = Nothing

            drow = tbl.NewRow
            drow("ID") = 7
            drow("SearchByText") = "Reffered By"
            tbl.Rows.Add(drow)
            drow = Nothing

            drow = tbl.NewRow
            drow("ID") = 8
            drow("SearchByText") = "Notes"
            tbl.Rows.Add(drow)
            drow = Nothing

            ' The list is sorted by display text as in wp_FillSearch_Combo; the IDs keep their
            ' meaning whatever the row order.
            tbl.DefaultView.Sort = "SearchByText ASC"
            tbl = tbl.DefaultView.ToTable

            ' The Team and TeamADM editions pass Mobile, Website and ReferredBy to
            ' gp_RemoveRow_SearchCombo. This call takes EnmSearchText values rather than
            ' EnmSearchCombo values.
            Select Case lg_Edition
                Case EnmEdition.Team
                    Call gp_RemoveRow_SearchCombo(tbl, EnmSearchText.Mobile)
                    Call gp_RemoveRow_SearchCombo(tbl, EnmSearchText.Website)
                    Call gp_RemoveRow_SearchCombo(tbl, EnmSearchText.ReferredBy)
                Case EnmEdition.TeamADM
                    Call gp_RemoveRow_SearchCombo(tbl, EnmSearchText.Mobile)
                    Call gp_RemoveRow_SearchCombo(tbl, EnmSearchText.Website)
                    Call gp_RemoveRow_SearchCombo(tbl, EnmSearchText.ReferredBy)

            End Select

            ' Nothing starts selected; until a field is picked, wp_Search ignores the search text.
            cboSearchText.DataSource = tbl
            cboSearchText.ValueMember = "ID"
            cboSearchText.DisplayMember = "SearchByText"
            cboSearchText.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Choosing (none) disables and empties the text box. An empty box fails the non-empty check in
    ''' wp_Search, so no text filter is added.
    ''' </summary>
    Private Sub cboSearchText_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSearchText.SelectionChangeCommitted
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case cboSearchText.SelectedValue
                Case 0 ' Select (none)
                    txtSearchValue.Enabled = False
                    txtSearchValue.BackColor = Color.WhiteSmoke
                    txtSearchValue.Text = ""
                Case Else
                    txtSearchValue.Enabled = True
                    txtSearchValue.BackColor = Color.White
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' The first Select Case enables or disables the value drop-down. The second rebinds it to the
    ''' lookup list for the chosen field. For (none), nothing is rebound, but the selection is
    ''' cleared so wp_Search skips the value filter.
    ''' </summary>
    Private Sub cboSearchCombo_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSearchCombo.SelectionChangeCommitted
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case cboSearchCombo.SelectedValue
                Case 0 ' Select (none)
                    cboSearchValue.Enabled = False
                    cboSearchValue.SelectedIndex = -1
                Case Else
                    cboSearchValue.Enabled = True
            End Select

            Select Case cboSearchCombo.SelectedValue
                Case 1 ' Customer
                    wp_FillSearch_CustomerName()
                Case 2 ' Customer Type
                    wp_FillSearch_CustomerType()
                Case 3 ' Region
                    wp_FillSearch_Region()
                Case 4 ' Lead Type
                    wp_FillSearch_LeadType()
                Case 5 ' Source
                    wp_FillSearch_Source()
                Case 6 ' Priority
                    wp_FillSearch_Priority()
                Case 7 ' Lead Stage
                    wp_FillSearch_LeadStage()
                Case 8 ' Assigned To
                    wp_FillSearch_AssignedTo()
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Lists active customers by name. The value is cusID, which wp_Search matches against
    ''' Enquiry.cusID.
    ''' </summary>
    Private Sub wp_FillSearch_CustomerName()
        Me.Cursor = Cursors.WaitCursor
        ''''' Search By Drop Down

        Dim mstrCommand As String

        Try

            ' The active flag is compared with ClsValueParser.BooleanValue(True) instead of a
            ' literal written into the SQL.
            mstrCommand = "SELECT cusID,cusName FROM Customer WHERE cusIsActive=" & ClsValueParser.BooleanValue(True) _
                & " ORDER BY cusName"

            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(mstrCommand)
            cboSearchValue.ValueMember = "cusID"
            cboSearchValue.DisplayMember = "cusName"
            cboSearchValue.SelectedIndex = -1


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' This and the lookups that follow (region, lead type, source, priority, stage) all read
    ''' usrChild. They differ only in the EnmParent value for usrpID that selects the list, and each
    ''' binds usrcID as the value that wp_Search compares.
    ''' </summary>
    Private Sub wp_FillSearch_CustomerType()
        Me.Cursor = Cursors.WaitCursor
        ''''' Search By Drop Down


        Dim mstrCommand As String

        Try

            mstrCommand = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & EnmParent.CustType _
                & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) _
                & "  ORDER BY usrcName"

            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(mstrCommand)
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.DisplayMember = "usrcName"
            ' Each lookup clears the automatic first-item selection, so that rebinding never
            ' applies a value filter the user did not pick.
            cboSearchValue.SelectedIndex = -1


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_FillSearch_Region()
        Me.Cursor = Cursors.WaitCursor
        ''''' Search By Drop Down


        Dim mstrCommand As String

        Try

            mstrCommand = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & EnmParent.Region _
                & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) _
                & "  ORDER BY usrcName"

            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(mstrCommand)
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.DisplayMember = "usrcName"
            cboSearchValue.SelectedIndex = -1


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_FillSearch_LeadType()
        Me.Cursor = Cursors.WaitCursor
        ''''' Search By Drop Down


        Dim mstrCommand As String

        Try

            mstrCommand = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & EnmParent.LeadType _
                & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) _
                & "  ORDER BY usrcName"

            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(mstrCommand)
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.DisplayMember = "usrcName"
            cboSearchValue.SelectedIndex = -1


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_FillSearch_Source()
        Me.Cursor = Cursors.WaitCursor
        ''''' Search By Drop Down


        Dim mstrCommand As String

        Try

            mstrCommand = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & EnmParent.Source _
                & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) _
                & "  ORDER BY usrcName"

            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(mstrCommand)
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.DisplayMember = "usrcName"
            cboSearchValue.SelectedIndex = -1


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_FillSearch_Priority()
        Me.Cursor = Cursors.WaitCursor
        ''''' Search By Drop Down


        Dim mstrCommand As String

        Try

            mstrCommand = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & EnmParent.Priority _
                & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) _
                & "  ORDER BY usrcName"

            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(mstrCommand)
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.DisplayMember = "usrcName"
            cboSearchValue.SelectedIndex = -1


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_FillSearch_LeadStage()
        Me.Cursor = Cursors.WaitCursor
        ''''' Search By Drop Down


        Dim mstrCommand As String

        Try

            mstrCommand = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & EnmParent.Stage _
                & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) _
                & "  ORDER BY usrcName"

            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(mstrCommand)
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.DisplayMember = "usrcName"
            cboSearchValue.SelectedIndex = -1


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Lists active employees. The chosen empID becomes an extra Enquiry.empID condition on top of
    ''' any caller-imposed employee filter.
    ''' </summary>
    Private Sub wp_FillSearch_AssignedTo()
        Me.Cursor = Cursors.WaitCursor
        ''''' Search By Drop Down

        Dim mstrCommand As String

        Try

            mstrCommand = "SELECT empID,empName from Employee WHERE empIsActive =" & ClsValueParser.BooleanValue(True) & " ORDER BY Employee.empName "
            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(mstrCommand)
            cboSearchValue.ValueMember = "empID"
            cboSearchValue.DisplayMember = "empName"
            cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Hides the search panel without clearing its criteria, so they still apply the next time
    ''' Search is clicked.
    ''' </summary>
    Private Sub btnSearchClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchClose.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            uegbSearchQuotShowLead.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The close label turns red while the pointer hovers over it and goes back to black when the
    ''' pointer leaves.
    ''' </summary>
    Private Sub btnSearchClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearchClose.MouseHover
        Me.Cursor = Cursors.WaitCursor
        Try
            btnSearchClose.ForeColor = Color.Firebrick
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnSearchClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearchClose.MouseLeave
        Me.Cursor = Cursors.WaitCursor
        Try
            btnSearchClose.ForeColor = Color.Black
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
