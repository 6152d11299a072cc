' Customer maintenance screen logic: launching a mail link, changing the case of the name fields,
' styling the customer and contact grids, enabling buttons from profile rights, and searching and
' saving customers. wp_Search assembles SQL with ClsConditionBuilder, wp_FillSearchData binds the
' result to grdCustomer, and wp_AddTableStyles then styles that grid by column position, so the
' SELECT column order and the style indexes must stay aligned. wp_CheckRightsOnLoad fills the
' bw_Add, bw_Modify and bw_Delete flags that wp_CheckRightsOnGridClick later reads, so it has to
' run first. wp_TableFormatCustomerContact builds the contact table that
' wp_AddTableStyleCustomerContact styles by the same positional scheme.
Option Strict Off
Option Explicit On
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl
Partial Public Class frmCustomer
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Send Mail"

    ''' <summary>
    ''' Hands a mailto link built from the customer email box to wp_ProcessInfo, showing the wait
    ''' cursor while that call runs.
    ''' </summary>
    Private Sub btnEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmail.Click


        Try
            ' Trim drops surrounding spaces so none end up inside the link; an empty box still
            ' yields the bare prefix "mailto:".
            Dim ls_Email As String = "mailto:" & Trim(txtCusEmail.Text)
            Cursor = Cursors.WaitCursor
            wp_ProcessInfo(ls_Email)
            Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, "QuotationTracker")
        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Uppercases the whole customer name; the empty check skips the assignment when there is
    ''' nothing to convert.
    ''' </summary>
    Private Sub toolstripUpperCase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolstripUpperCase.Click

        Try
            If txtCusName.Text <> "" Then
                txtCusName.Text = txtCusName.Text.ToUpper
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, "QuotationTracker")

        End Try

    End Sub

    ''' <summary>
    ''' Lowercases the whole customer name, with the same empty-text guard as the uppercase handler.
    ''' </summary>
    Private Sub toolstripLowerCase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolstripLowerCase.Click

        Try
            If txtCusName.Text <> "" Then
                txtCusName.Text = txtCusName.Text.ToLower
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, "QuotationTracker")


        End Try
    End Sub

    ''' <summary>
    ''' Converts the customer name to proper case.
    ''' </summary>
    Private Sub toolstripProperCase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolstripProperCase.Click

        Try
            If txtCusName.Text <> "" Then
                ' StrConv with vbProperCase capitalises the first letter of each word and
                ' lowercases the rest, so "jOHN smith" becomes "John Smith".
                txtCusName.Text = StrConv(txtCusName.Text, vbProperCase)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, "QuotationTracker")

        End Try
    End Sub

    ''' <summary>
    ''' Uppercases the contact person box; this and the next two handlers mirror the three customer
    ''' name handlers.
    ''' </summary>
    Private Sub toolstripCPuppercase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolstripCPuppercase.Click

        Try
            If txtContactPerson.Text <> "" Then
                txtContactPerson.Text = txtContactPerson.Text.ToUpper
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, "QuotationTracker")

        End Try
    End Sub

    ''' <summary>
    ''' Lowercases the contact person box when it holds text.
    ''' </summary>
    Private Sub toolstripCpLowercase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolstripCpLowercase.Click

        Try
            If txtContactPerson.Text <> "" Then
                txtContactPerson.Text = txtContactPerson.Text.ToLower
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, "QuotationTracker")

        End Try
    End Sub


    ''' <summary>
    ''' Proper-cases the contact person box, for example "mARY ann" becomes "Mary Ann".
    ''' </summary>
    Private Sub toolstripCpPropercase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolstripCpPropercase.Click

        Try
            If txtContactPerson.Text <> "" Then
                txtContactPerson.Text = StrConv(txtContactPerson.Text, vbProperCase)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, "QuotationTracker")

        End Try
    End Sub

#Region "Textbox Changed"
    ''' <summary>
    ''' Has no Handles clause, so it runs only when attached with AddHandler.
    ''' </summary>
    Private Sub txtCusMobileNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            ' The error is cleared first so a message left by an earlier keystroke disappears once
            ' the text passes the check.
            errProvider.SetError(txtCusMobileNo, "")
            ' The error icon is set only when wf_CheckSpecialChar returns True for the current
            ' text.
            If wf_CheckSpecialChar(txtCusMobileNo.Text, False) = True Then
                errProvider.SetError(txtCusMobileNo, "Mobile number should be sperated by , and ;")

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
    End Sub

#End Region

#Region "Set Table Style"

    ''' <summary>
    ''' Styles grdCustomer after each search; every index refers to a column position in the SELECT
    ''' built by wp_Search (0 cusID, 1 cusName, 2 cusContactPerson, 6 cusTelNo, 7 cusMobileNo, 9
    ''' Region, 13 Team), so reordering that SELECT breaks this mapping.
    ''' </summary>
    Private Sub wp_AddTableStyles()

        Try
            ' Header font is bold 9 point Tahoma.
            grdCustomer.ColumnHeadersDefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 9, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)

            With grdCustomer
                ' cusID stays in the data source for lookups but is hidden from the user.
                .Columns(0).Visible = False
                .Columns(1).HeaderText = "Name"
                .Columns(1).ReadOnly = True
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).Width = 120
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(2).HeaderText = "Contact Person"
                .Columns(2).ReadOnly = True
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).Width = 150
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' Address, email and website (indexes 3 to 5) are hidden in the list view.
                .Columns(3).Visible = False
                .Columns(4).Visible = False
                .Columns(5).Visible = False

                .Columns(6).HeaderText = "Telephone"
                .Columns(6).ReadOnly = True
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).Width = 120
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' Editions 1 and 3 hide Mobile; any other edition, for example 2, shows it as a
                ' read-only 120 pixel column.
                If lg_Edition = 1 Or lg_Edition = 3 Then
                    .Columns(7).Visible = False
                Else
                    .Columns(7).HeaderText = "Mobile"
                    .Columns(7).ReadOnly = True
                    .Columns(7).Resizable = DataGridViewTriState.True
                    .Columns(7).Width = 120
                    .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                End If
                ' Index 8 is the Customer Type name, which the grid hides.
                .Columns(8).Visible = False

                ' Region follows the same edition rule as Mobile: hidden in editions 1 and 3,
                ' shown 180 pixels wide otherwise.
                If lg_Edition = 1 Or lg_Edition = 3 Then
                    .Columns(9).Visible = False
                Else
                    .Columns(9).HeaderText = "Region"
                    .Columns(9).ReadOnly = True
                    .Columns(9).Resizable = DataGridViewTriState.True
                    .Columns(9).Width = 180
                    .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                End If
                ' Fax, remarks and the active flag (indexes 10 to 12) are hidden.
                .Columns(10).Visible = False
                .Columns(11).Visible = False
                .Columns(12).Visible = False
                ' Only edition 5 shows Team; other editions still get an index 13 because
                ' wp_Search selects an empty Team placeholder for them, so this line never runs
                ' past the end of the column list.
                If lg_Edition = 5 Then
                    .Columns(13).HeaderText = "Team"
                    .Columns(13).ReadOnly = True
                    .Columns(13).Resizable = DataGridViewTriState.True
                    .Columns(13).Width = 180

                    .Columns(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                Else
                    .Columns(13).Visible = False
                End If

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Styles grdCustomerContact by position, matching the column order created in
    ''' wp_TableFormatCustomerContact (0 CContactStaticID through 9 IsDeleted).
    ''' </summary>
    Private Sub wp_AddTableStyleCustomerContact()
        ' The wait cursor is reset after the Try block, so it returns to the arrow even when
        ' styling fails and the error is shown.
        Cursor = Cursors.WaitCursor
        Try
            ' Header font here is regular weight, unlike the bold customer grid.
            grdCustomerContact.ColumnHeadersDefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 9, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)

            With grdCustomerContact

                ' The three key columns (static row id, customer id, contact id) are hidden; the
                ' header text set for them only matters if they are made visible.
                .Columns(0).Visible = False
                .Columns(0).HeaderText = "CContactStaticID"
                .Columns(0).Width = 150
                .Columns(0).Resizable = DataGridViewTriState.True
                .Columns(0).ReadOnly = True
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(1).Visible = False
                .Columns(1).HeaderText = "cusID"
                .Columns(1).Width = 150
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(2).Visible = False
                .Columns(2).HeaderText = "cConID"
                .Columns(2).Width = 150
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' Indexes 3 to 8 are the visible, read-only contact details, all 150 pixels wide.
                .Columns(3).HeaderText = "Name"
                .Columns(3).Width = 150
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(4).HeaderText = "Designation"
                .Columns(4).Width = 150
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).HeaderText = "Mobile"
                .Columns(5).Width = 150
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(6).HeaderText = "Telephone No"
                .Columns(6).Width = 150
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(7).HeaderText = "Email ID"
                .Columns(7).Width = 150
                .Columns(7).Resizable = DataGridViewTriState.True
                .Columns(7).ReadOnly = True
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(8).HeaderText = "Address"
                .Columns(8).Width = 150
                .Columns(8).Resizable = DataGridViewTriState.True
                .Columns(8).ReadOnly = True
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' IsDeleted is hidden; the view's row filter already keeps flagged rows off the
                ' grid.
                .Columns(9).Visible = False
                .Columns(9).HeaderText = "IsDeleted"
                .Columns(9).Width = 150
                .Columns(9).Resizable = DataGridViewTriState.True
                .Columns(9).ReadOnly = True
                .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Rebuilds wodt_CustomerContact from scratch and binds it to grdCustomerContact, so every call
    ''' discards any contact rows already held in the table.
    ''' </summary>
    Private Sub wp_TableFormatCustomerContact()
        Try
            wodt_CustomerContact = New DataTable

            ' Columns.Add returns the new column, so its name is set in the same statement and the
            ' column is then looked up by that name to set its type.
            wodt_CustomerContact.Columns.Add.ColumnName = "CContactStaticID"
            wodt_CustomerContact.Columns("CContactStaticID").DataType = GetType(Long)
            ' The static id is the primary key and auto-increments from 1, so rows added in this
            ' table get 1, 2, 3 and so on regardless of their database ids.
            wodt_CustomerContact.PrimaryKey = New DataColumn() {wodt_CustomerContact.Columns("CContactStaticID")}
            wodt_CustomerContact.Columns("CContactStaticID").AutoIncrement = True
            wodt_CustomerContact.Columns("CContactStaticID").AutoIncrementSeed = 1


            wodt_CustomerContact.Columns.Add.ColumnName = "cusID"
            wodt_CustomerContact.Columns("cusID").DataType = GetType(Long)
            ' cusID and cConID default to 0 when a row is added without them.
            wodt_CustomerContact.Columns("cusID").DefaultValue = 0

            wodt_CustomerContact.Columns.Add.ColumnName = "cConID"
            wodt_CustomerContact.Columns("cConID").DataType = GetType(Long)
            wodt_CustomerContact.Columns("cConID").DefaultValue = 0

            ' String columns default to an empty string rather than DBNull, so readers of these
            ' fields get "" for values never filled in.
            wodt_CustomerContact.Columns.Add.ColumnName = "cConName"
            wodt_CustomerContact.Columns("cConName").DataType = GetType(String)
            wodt_CustomerContact.Columns("cConName").DefaultValue = ""

            wodt_CustomerContact.Columns.Add.ColumnName = "cConDesignation"
            wodt_CustomerContact.Columns("cConDesignation").DataType = GetType(String)
            wodt_CustomerContact.Columns("cConDesignation").DefaultValue = ""

            wodt_CustomerContact.Columns.Add.ColumnName = "cConMobile"
            wodt_CustomerContact.Columns("cConMobile").DataType = GetType(String)
            wodt_CustomerContact.Columns("cConMobile").DefaultValue = ""

            wodt_CustomerContact.Columns.Add.ColumnName = "cConTelephone"
            wodt_CustomerContact.Columns("cConTelephone").DataType = GetType(String)
            wodt_CustomerContact.Columns("cConTelephone").DefaultValue = ""

            wodt_CustomerContact.Columns.Add.ColumnName = "cConEmailID"
            wodt_CustomerContact.Columns("cConEmailID").DataType = GetType(String)
            wodt_CustomerContact.Columns("cConEmailID").DefaultValue = ""

            wodt_CustomerContact.Columns.Add.ColumnName = "cConAddress"
            wodt_CustomerContact.Columns("cConAddress").DataType = GetType(String)
            wodt_CustomerContact.Columns("cConAddress").DefaultValue = ""

            wodt_CustomerContact.Columns.Add.ColumnName = "IsDeleted"
            wodt_CustomerContact.Columns("IsDeleted").DataType = GetType(Boolean)
            ' IsDeleted defaults to False so new rows show in the grid.
            wodt_CustomerContact.Columns("IsDeleted").DefaultValue = False

            ' Rows with IsDeleted set to True stay in the table but drop out of the default view.
            wodt_CustomerContact.DefaultView.RowFilter = "IsDeleted=false"
            ' Binding a DataTable binds through its DefaultView, so the IsDeleted filter above
            ' applies to what the grid shows.
            grdCustomerContact.DataSource = wodt_CustomerContact
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

#End Region

    ''' <summary>
    ''' Enables toolbar buttons from the current profile's rights; a profile id of -1 skips the
    ''' module check and leaves New, Save and Delete as they are.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()

        Dim lb_Val As Boolean
        Dim ls_SQL As String

        Try

            If gl_ProfileID <> -1 Then


                ' Rights are looked up for module 5; the three bw_ flags are read right after this
                ' call and reused later by wp_CheckRightsOnGridClick.
                Call wf_CheckModuleRights(5, bw_Add, bw_Modify, bw_Delete)


                ' New and Save both follow the add right here.
                If bw_Add = False Then

                    btnNew.Enabled = False
                    btnSave.Enabled = False
                ElseIf bw_Add = True Then
                    btnNew.Enabled = True
                    btnSave.Enabled = True

                End If

                ' Traced through both blocks, Save always ends equal to bw_Add: with Add False and
                ' Modify True the first block disables it and neither branch here matches.
                If bw_Modify = False And bw_Add = False Then

                    btnSave.Enabled = False
                ElseIf bw_Modify = True And bw_Add = True Then

                    btnSave.Enabled = True
                End If

                ' Delete follows the delete right directly.
                If bw_Delete = False Then

                    btnDelete.Enabled = False
                ElseIf bw_Delete = True Then
                    btnDelete.Enabled = True

                End If

            End If


            ' Runs for every profile, including -1, and reads the view right for module 1.
            ls_SQL = "SELECT prCanView FROM ProfileRights WHERE modID = " & 1 & " AND profID = " & gl_ProfileID
            ' The single value is assigned to a Boolean; Option Strict Off allows the implicit
            ' conversion.
            lb_Val = clsDataStore.Access.GetSingleValue(ls_SQL)

            ' The customer type and region add buttons follow the view right of module 1.
            If lb_Val = True Then

                btnAddCustomerType.Enabled = True
                btnAddRegion.Enabled = True
            Else

                btnAddCustomerType.Enabled = False
                btnAddRegion.Enabled = False
            End If

            ' The add team button mirrors whether the main window's team menu tool is enabled.
            btnAddTeam.Enabled = ow_Main.utmMenu.Tools("mnuTeam").SharedProps.Enabled

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

    End Sub

#Region "Search Function"
    ''' <summary>
    ''' Builds the customer search query and refreshes grdCustomer; showAll True skips every filter
    ''' and lists all customers.
    ''' </summary>
    Private Sub wp_Search(Optional ByVal showAll As Boolean = False)
        ' The Finally block resets the cursor, so even the early Exit Sub paths restore it.
        Me.Cursor = Cursors.WaitCursor

        Dim ls_SQL As String
        Dim lo_WhereBuilder As New ClsConditionBuilder

        Try
            Dim lbo_Result As Object

            ' Edition 5 joins the Team table for the team name; other editions select an empty
            ' string as Team so both queries return the same 14 columns that wp_AddTableStyles
            ' styles by position.
            If lg_Edition = 5 Then
                ls_SQL = " SELECT cusID,cusName,cusContactPerson,cusAddress,cusEmail,cusWebsite,cusTelNo, " & _
                    "cusMobileNo,typ.usrcName AS [Customer Type],usr.usrcName AS [Region],cusFaxNo,cusRemarks,cusIsActive, Team.tName " & _
                          " FROM ((Customer LEFT JOIN usrChild AS usr ON Customer.cusRegion_usrcID = usr.usrcID) LEFT JOIN usrChild AS typ ON Customer.cusType_usrcID = typ.usrcID) LEFT JOIN Team ON Team.tID=Customer.tID"
            Else
                ls_SQL = " SELECT cusID,cusName,cusContactPerson,cusAddress,cusEmail,cusWebsite,cusTelNo, " & _
                    "cusMobileNo,typ.usrcName AS [Customer Type],usr.usrcName AS [Region],cusFaxNo,cusRemarks,cusIsActive, '' AS Team " & _
                " FROM (Customer LEFT JOIN usrChild AS usr ON Customer.cusRegion_usrcID = usr.usrcID) LEFT JOIN usrChild AS typ ON Customer.cusType_usrcID = typ.usrcID"
            End If
            ' The builder starts from this base query and appends each condition passed to Add.
            lo_WhereBuilder.BaseQuery = ls_SQL

            If showAll = False Then


                ' An empty name box adds no condition and clears any earlier error on it.
                If txtSCustName.Text <> "" Then

                    ' Text rejected by HasSpecialChr shows the error and returns without querying,
                    ' so the grid keeps its previous results.
                    If HasSpecialChr(txtSCustName.Text) = True Then

                        errProvider.SetError(txtSCustName, "A search string cannot contain any of the following characters:" & ControlChars.CrLf & "',*,[,]")

                        Exit Sub
                    Else

                        errProvider.SetError(txtSCustName, "")

                        ' Single quotes are doubled, the way SQL string literals escape them,
                        ' before the value is placed in a Contains condition on the name.
                        lo_WhereBuilder.Add("cusName", ClsConditionBuilder.ComparisionOperator.Contains, _
                                            ClsConditionBuilder.DataType.StringType, _
                                            txtSCustName.Text.Replace("'", "''"), Nothing, True)
                    End If
                Else
                    errProvider.SetError(txtSCustName, "")
                End If


                ' The free-text box is matched against the column chosen in cboSearchText; values
                ' 1 to 9 select contact person, address, telephone, mobile, fax, email, website,
                ' tax and remarks.
                If txtSearchValue.Text <> "" Then
                    If HasSpecialChr(txtSearchValue.Text) = True Then

                        errProvider.SetError(txtSearchValue, "A search string cannot contain any of the following characters:" & ControlChars.CrLf & "',*,[,]")

                        Exit Sub
                    Else
                        errProvider.SetError(txtSearchValue, "")

                        ' SelectedValue is an Object; Option Strict Off lets the comparisons below
                        ' convert it to a number at run time.
                        lbo_Result = cboSearchText.SelectedValue
                        ' A value outside 1 to 9 adds no condition, so the text is then ignored.
                        If lbo_Result = 1 Then
                            lo_WhereBuilder.Add("Customer.cusContactPerson", ClsConditionBuilder.ComparisionOperator.Contains, _
                                                ClsConditionBuilder.DataType.StringType, _
                                                txtSearchValue.Text.Replace("'", "''"), Nothing, True)

                        ElseIf lbo_Result = 2 Then
                            lo_WhereBuilder.Add("Customer.cusAddress", ClsConditionBuilder.ComparisionOperator.Contains, _
                                                ClsConditionBuilder.DataType.StringType, _
                                                txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        ElseIf lbo_Result = 3 Then
                            lo_WhereBuilder.Add("Customer.cusTelNo", ClsConditionBuilder.ComparisionOperator.Contains, _
                                                ClsConditionBuilder.DataType.StringType, _
                                                txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        ElseIf lbo_Result = 4 Then
                            lo_WhereBuilder.Add("Customer.cusMobileNo", ClsConditionBuilder.ComparisionOperator.Contains, _
                                                ClsConditionBuilder.DataType.StringType, _
                                                txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        ElseIf lbo_Result = 5 Then
                            lo_WhereBuilder.Add("Customer.cusFaxNo", ClsConditionBuilder.ComparisionOperator.Contains, _
                                                ClsConditionBuilder.DataType.StringType, _
                                                txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        ElseIf lbo_Result = 6 Then
                            lo_WhereBuilder.Add("Customer.cusEmail", ClsConditionBuilder.ComparisionOperator.Contains, _
                                                ClsConditionBuilder.DataType.StringType, _
                                                txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        ElseIf lbo_Result = 7 Then
                            lo_WhereBuilder.Add("Customer.cusWebsite", ClsConditionBuilder.ComparisionOperator.Contains, _
                                                ClsConditionBuilder.DataType.StringType, _
                                                txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        ElseIf lbo_Result = 8 Then
                            lo_WhereBuilder.Add("Customer.cusTax", ClsConditionBuilder.ComparisionOperator.Contains, _
                                                ClsConditionBuilder.DataType.StringType, _
                                                txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        ElseIf lbo_Result = 9 Then
                            lo_WhereBuilder.Add("Customer.cusRemarks", ClsConditionBuilder.ComparisionOperator.Contains, _
                                                ClsConditionBuilder.DataType.StringType, _
                                                txtSearchValue.Text.Replace("'", "''"), Nothing, True)

                        End If


                    End If
                End If

                ' The id filter applies only when cboSearchValue has a selection; cboSearchCombo
                ' then picks the column: 1 customer type, 2 region, 3 team.
                If IsNothing(cboSearchValue.SelectedValue) = False Then
                    lbo_Result = cboSearchCombo.SelectedValue
                    If lbo_Result = 1 Then
                        ' Id filters use an equality match on a numeric value, so no quoting is
                        ' applied.
                        lo_WhereBuilder.Add("cusType_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, _
                                            ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                    ElseIf lbo_Result = 2 Then
                        lo_WhereBuilder.Add("cusRegion_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, _
                                            ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                    ElseIf lbo_Result = 3 Then
                        lo_WhereBuilder.Add("Customer.tID", ClsConditionBuilder.ComparisionOperator.Equals, _
                                            ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                    End If

                End If

            End If
            ' The sort is appended after GetQuery so it follows the base query and any conditions.
            ls_SQL = lo_WhereBuilder.GetQuery()

            ls_SQL = ls_SQL & " ORDER BY CusName"

            ' Exceptions from the fill are caught and shown inside wp_FillSearchData, so styling
            ' still runs afterwards.
            Call wp_FillSearchData(ls_SQL)


            ' Assigning a new table to the grid rebuilds its columns, so the styles are reapplied
            ' after every fill.
            wp_AddTableStyles()
            Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        Finally
            ' Clearing the locals here is the only cleanup; the cursor reset is what matters on
            ' every exit path.
            ls_SQL = Nothing
            lo_WhereBuilder = Nothing
            Cursor = Cursors.Arrow

        End Try

    End Sub

#End Region

#Region "Saving Deleting Data"

    ''' <summary>
    ''' Saves the form only when wf_Isvalid returns True; otherwise nothing happens and no message
    ''' is shown.
    ''' </summary>
    Private Sub wp_Save()

        Try


            If wf_Isvalid() = True Then
                ' wl_CusID of 0 means no existing customer is loaded, so the record is inserted;
                ' any other value edits that customer.
                If wl_CusID = 0 Then

                    wp_Add()

                Else
                    wp_Edit()

                End If
                ' Reached only if wp_Add or wp_Edit returns without throwing; an exception skips
                ' the message, the refill and the clear.
                MsgBox("Customer Saved.", vbInformation + vbOKOnly, "QuotationTracker")
                ' The list is refilled before the form is cleared, so the saved customer appears
                ' at once.
                Call wp_Fill()
                Call wp_Clear()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
    End Sub

#End Region


#Region "CheckRightsonGridClick"

    ''' <summary>
    ''' Applies the modify right to Save when a grid row is picked, since an existing customer is
    ''' then being edited; it relies on bw_Modify from wp_CheckRightsOnLoad.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()

        Try

            ' A profile id of -1 leaves Save unchanged.
            If gl_ProfileID <> -1 Then


                If bw_Modify = True Then
                    btnSave.Enabled = True
                ElseIf bw_Modify = False Then
                    btnSave.Enabled = False

                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

    End Sub
#End Region


#Region "Fill Search Data"

    ''' <summary>
    ''' Runs the given SQL and binds the returned table to grdCustomer; the untyped parameter is an
    ''' Object under Option Strict Off.
    ''' </summary>
    Private Sub wp_FillSearchData(ByVal ls_SQL)

        Try
            Dim lo_DataTable As DataTable

            lo_DataTable = clsDataStore.Access.FillStatement(ls_SQL)
            grdCustomer.DataSource = lo_DataTable
            ' Clears the selection the grid applies on binding, so no customer looks chosen after
            ' a search.
            grdCustomer.ClearSelection()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region


End Class
