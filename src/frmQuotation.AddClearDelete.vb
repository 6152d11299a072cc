Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports System.IO.Path
Imports System.Globalization

Partial Public Class frmQuotation
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Reads the header values from the controls, turning empty text into 0 or "" and doubling
    ''' single quotes for SQL literals. Inside one transaction it then inserts the header followed
    ''' by the product, term and tax lines. Any failure inside the Try rolls back and rethrows to
    ''' the caller. Parsing errors before the Try, such as CDbl on non-numeric text, also reach the
    ''' caller, but before any transaction starts.
    ''' </summary>
    Public Sub wp_Add() Implements ITransaction.wp_Add

        Dim wdr_eachRow As DataRow
        ' This local shadows the form field of the same name and gets its value from it.
        Dim wl_cusID As Long 'company's id
        Dim wl_qdID As Long
        Dim wl_qtID As Long
        Dim wl_taxID As Long
        Dim wl_leadType As Long
        Dim wl_typeID As Long
        Dim wl_TermtID As Long
        Dim wl_bndID As Long
        Dim wl_CreatedBy As Long
        Dim wl_TeamID As Long
        Dim wde_GrossTotamount As Double
        Dim wde_TaxAmount As Double
        Dim wde_Billedamount As Double
        Dim wde_Rounding As Double
        Dim wst_cusName As String
        Dim ws_address As String
        Dim wtr_newTrans As New clsDataStore.Access.Transaction
        Dim wstr_sql As String
        Dim wrow_detail As DataRow
        Dim wrow_terms As DataRow
        Dim wrow_tax As DataRow
        Dim ws_cbTeam As String 'value from combo box
        Dim wds_def_DiscPercentage As Double
        Dim wds_def_DiscAmount As Double
        Dim wso_def_Discdescp As String
        Dim wst_quotDate As String
        Dim ws_taxableItem As String
        Dim wst_conperson As String
        Dim wst_header As String
        Dim wst_thankyou As String
        Dim pr As DataRow()
        Dim wst_contrctsql As String

        If txtGrossTotal.Text = "" Then
            wde_GrossTotamount = 0
        Else
            ' CDbl throws on non-numeric text; the value is rounded to two decimals, e.g. 1234.567
            ' gives 1234.57.
            wde_GrossTotamount = Math.Round(CDbl(txtGrossTotal.Text), 2)
        End If
        If txtTaxAmount.Text = "" Then
            wde_TaxAmount = 0
        Else
            wde_TaxAmount = Math.Round(CDbl(txtTaxAmount.Text), 2)
        End If
        If txtBilledAmount.Text = "" Then
            wde_Billedamount = 0
        Else
            wde_Billedamount = Math.Round(CDbl(txtBilledAmount.Text), 2)
        End If
        If txtCusName.Text = "" Then
            wst_cusName = ""
        Else
            ' Doubling single quotes keeps the name inside its quoted SQL literal: O'Neil becomes
            ' O''Neil.
            wst_cusName = txtCusName.Text.Replace("'", "''")
        End If
        If txtAddress.Text = "" Then
            ws_address = ""
        Else
            ws_address = txtAddress.Text.Replace("'", "''")
        End If
        ' SelectedValue is Nothing when no item is selected, which saves 0.
        If IsNothing(cboQuotType.SelectedValue) Then
            wl_typeID = 0
        Else
            wl_typeID = CLng(cboQuotType.SelectedValue)
        End If
        wl_cusID = Me.wl_cusID 'from client btn
        ' A quoted yyyy-MM-dd literal makes the stored date independent of the user's regional
        ' format.
        wst_quotDate = "'" & Format(dtpQuotDate.Value, "yyyy-MM-dd") & "'"
        If txtTaxNumber.Text = "" Then
            ws_taxableItem = ""
        Else
            ' The tax number text is saved as qhTaxNo.
            ws_taxableItem = Trim(txtTaxNumber.Text.Replace("'", "''"))
        End If
        If txtContactPerson.Text = "" Then
            wst_conperson = ""
        Else
            wst_conperson = Trim(txtContactPerson.Text.Replace("'", "''"))
        End If
        If txtHeaderNote.Text = "" Then
            wst_header = ""
        Else
            wst_header = Trim(txtHeaderNote.Text.Replace("'", "''"))
        End If
        If txtThankYouNote.Text = "" Then
            wst_thankyou = ""
        Else
            wst_thankyou = Trim(txtThankYouNote.Text.Replace("'", "''"))
        End If
        If IsNothing(cboTermsName.SelectedValue) Then
            wl_TermtID = 0
        Else
            wl_TermtID = CLng(cboTermsName.SelectedValue)
        End If

        ' The lead id comes from wl_LeadID only while txtLead shows text. Empty text saves 0 even
        ' if the field still holds an id.
        If txtLead.Text = "" Then
            wl_leadType = 0
        Else
            wl_leadType = wl_LeadID
        End If

        If txtRounding.Text = "" Then
            wde_Rounding = 0
        Else
            ' Val takes the leading numeric part, so "1.5x" gives 1.5, whereas the totals above go
            ' through CDbl.
            wde_Rounding = Val(txtRounding.Text)
        End If

        If IsNothing(cboCreatedBy.SelectedValue) Then
            wl_CreatedBy = 0
        Else
            wl_CreatedBy = CLng(cboCreatedBy.SelectedValue)
        End If
        ' Only edition 5 saves a team; every other edition stores 0.
        If lg_Edition = 5 Then
            If IsNothing(cboTeam.SelectedValue) Then
                wl_TeamID = 0
            Else
                wl_TeamID = CLng(cboTeam.SelectedValue)
            End If
        Else
            wl_TeamID = 0
        End If

        Try
            'start transaction
            wtr_newTrans.BeginTransaction()
            ' The header's qhNo is wl_QuotationNumber as it stands after this call.
            wp_Get_QuotationNo()
            'generate new quotation sql
            wl_qhID = wtr_newTrans.InsertStatement("INSERT INTO QuotationHeader(qhNo,qhDate,cusID,qhGrossAmount,qhTaxAmount, qhNetAmount, qhName, qhAddress, qhType_usrcID, qhTaxNo,qhContactPerson, qhDescription, qhDescriptionThankyou, tcID,enqID,qhRounding,empID,tID) VALUES( " & wl_QuotationNumber & "," & wst_quotDate & "," & wl_cusID & "," & wde_GrossTotamount.ToString(CultureInfo.InvariantCulture) & "," & wde_TaxAmount.ToString(CultureInfo.InvariantCulture) & "," & wde_Billedamount.ToString(CultureInfo.InvariantCulture) & ",'" & wst_cusName & "','" & ws_address & "'," & wl_typeID & ",'" & ws_taxableItem & "','" & wst_conperson & "','" & wst_header & "','" & wst_thankyou & "'," & wl_TermtID & "," & wl_leadType & "," & wde_Rounding.ToString(CultureInfo.InvariantCulture) & "," & wl_CreatedBy & "," & wl_TeamID & ")")
            ' LastNo is updated through clsDataStore.Access.UpdateStatement, not through
            ' wtr_newTrans.
            wp_Update_QuotationNo()
            For Each wdr_eachRow In wodt_Qproducts.Rows
                ' Only rows flagged IsDirty and not IsDeleted are inserted.
                If wdr_eachRow("IsDirty") = True Then
                    If wdr_eachRow("IsDeleted") = False Then
                        wds_def_DiscPercentage = 0
                        wds_def_DiscAmount = 0
                        wso_def_Discdescp = ""
                        ' wso_def_Discdescp holds the line's qdDescription, trimmed, with quotes
                        ' doubled.
                        wso_def_Discdescp = wdr_eachRow("qdDescription")
                        wso_def_Discdescp = Trim(wso_def_Discdescp.Replace("'", "''"))
                        ' A non-numeric or null discount is saved as 0.
                        If IsNumeric(wdr_eachRow("qdDiscountPercentage")) Then
                            wds_def_DiscPercentage = wdr_eachRow("qdDiscountPercentage")
                        End If
                        If IsNumeric(wdr_eachRow("qdDiscountAmount")) Then
                            wds_def_DiscAmount = wdr_eachRow("qdDiscountAmount")
                        End If
                        ' Text columns have their quotes doubled and numeric columns use
                        ' InvariantCulture. prodID and bndID are inserted as they are, and bndID 0
                        ' means no brand.
                        wstr_sql = "INSERT INTO QuotationDetails(qhID,prodID,bndID,qdModel,qdQty, qdUnit, qdRate,qdAmount,qdDiscountPercentage,qdDiscountAmount,qdDescription) " & " VALUES" & "(" & wl_qhID & "," & wdr_eachRow("prodID") & "," & wdr_eachRow("bndID") & ", '" & Convert.ToString(wdr_eachRow("qdModel")).Replace("'", "''") & "'," & "" & Convert.ToString(wdr_eachRow("qdQty"), CultureInfo.InvariantCulture) & ", '" & Convert.ToString(wdr_eachRow("qdUnit")).Replace("'", "''") & "' ," & Convert.ToString(wdr_eachRow("qdRate"), CultureInfo.InvariantCulture) & " ," & Convert.ToString(wdr_eachRow("qdAmount"), CultureInfo.InvariantCulture) & "," & " " & wds_def_DiscPercentage.ToString(CultureInfo.InvariantCulture) & "," & wds_def_DiscAmount.ToString(CultureInfo.InvariantCulture) & ",'" & wso_def_Discdescp & "')"
                        wl_qdID = wtr_newTrans.InsertStatement(wstr_sql)
                    End If
                End If
            Next
            For Each wrow_terms In wodt_TermsDetails.Rows
                If wrow_terms("IsDirty") = True Then
                    ' The term text is escaped before IsDeleted is checked.
                    wst_contrctsql = wrow_terms("qtTerms")
                    wst_contrctsql = Trim(wst_contrctsql.Replace("'", "''"))
                    If wrow_terms("IsDeleted") = False Then
                        wstr_sql = "INSERT INTO QuotationTerms(qtTerms,qhID) VALUES('" & wst_contrctsql & "'," & wl_qhID & ")"
                        wl_qtID = wtr_newTrans.InsertStatement(wstr_sql)
                    End If
                End If
            Next
            For Each wrow_tax In wodt_Qtax.Rows
                If wrow_tax("IsDirty") = True Then

                    If wrow_tax("IsDeleted") = False Then
                        ' qtaxAmount is inserted as frmQuotTax stored it, already negative for
                        ' deducting taxes.
                        wl_taxID = wtr_newTrans.InsertStatement("INSERT INTO QuotationTax (qhID,taxID,qtaxTaxableItem,qtaxTaxableAmount,qtaxPercentage,qtaxAmount) VALUES (" & wl_qhID & "," & wrow_tax("taxID") & ",'" & Convert.ToString(wrow_tax("qtaxTaxableItem")).Replace("'", "''") & "'," & Convert.ToString(wrow_tax("qtaxTaxableAmount"), CultureInfo.InvariantCulture) & "," & Convert.ToString(wrow_tax("qtaxPercentage"), CultureInfo.InvariantCulture) & "," & Convert.ToString(wrow_tax("qtaxAmount"), CultureInfo.InvariantCulture) & ")")
                    End If
                End If
            Next
            'commit transaction
            wtr_newTrans.CommitTransaction()
            ' Shown only after the commit succeeds.
            MsgBox("New Quotation no. " & wl_QuotationNumber & " is generated", MsgBoxStyle.Information, "QuotationTracker")

        Catch ae As Exception
            ' Rolls back everything inserted through the transaction, then passes the error on for
            ' the caller to report.
            wtr_newTrans.RollbackTransaction()
            Throw ae
        Finally
            wtr_newTrans = Nothing
            wdr_eachRow = Nothing
            wrow_detail = Nothing
            pr = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Writes wl_QuotationNumber into the LastNo row whose lnoType_lstID is 1. The wait cursor is
    ''' reset on both paths: in the Catch before rethrowing, and after the Try on success.
    ''' </summary>
    Private Sub wp_Update_QuotationNo()
        Dim wstr_sql As String
        Me.Cursor = Cursors.WaitCursor
        Try
            wstr_sql = "UPDATE LastNo SET lnoLastNumber=" & wl_QuotationNumber & " WHERE lnoType_lstID=" & 1

            clsDataStore.Access.UpdateStatement(wstr_sql)
        Catch ae As Exception
            Me.Cursor = Cursors.Arrow
            Throw
        Finally
            wstr_sql = Nothing
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Resets the form to a blank quotation: zeroes the ids, empties the text, line tables and
    ''' combo selections, and reloads the combo lists flagged for reload. Errors are shown, not
    ''' thrown.
    ''' </summary>
    Public Sub wp_Clear() Implements ITransaction.wp_Clear
        Try

            ' wp_Add reads wl_cusID and wl_LeadID, so zeroing them keeps no customer or lead from
            ' the previous quotation.
            wl_QuotationNumber = 0
            wl_qhID = 0
            wl_cusID = 0
            wl_LeadID = 0
            btnAddCustomer.Enabled = True
            btnTermConds.Text = "Terms && Conditions"
            txtAddress.Text = ""
            txtCusName.Text = ""
            txtGrossTotal.Text = ""
            txtQuotno.Text = ""
            txtTaxAmount.Text = ""
            txtBilledAmount.Text = ""
            dtpQuotDate.Value = Today
            txtRounding.Text = ""
            txtTaxNumber.Text = ""
            If lg_Edition = 1 Then
                txtCusName.Focus()
            Else
                txtCusName.Focus()
            End If
            errProvider.SetError(cboCustomer, "")
            errProvider.SetError(grdProducts, "")
            errProvider.SetError(grdQuotation, "")
            errProvider.SetError(txtCusName, "")
            errProvider.SetError(grdTax, "")
            errProvider.SetError(txtGrossTotal, "")
            errProvider.SetError(cboTeam, "")
            errProvider.SetError(cboCreatedBy, "")
            errProvider.SetError(txtBilledAmount, "")
            txtTaxNumber.Text = ""
            txtContactPerson.Text = ""
            txtDescription.Text = ""
            ' Clear removes rows but keeps columns and primary keys, so the tables can be reused
            ' and the dialogs' Rows.Find still works.
            wodt_Qproducts.Clear()
            wodt_TermsDetails.Clear()
            wodt_Qtax.Clear()

            If cboCustomer.Items.Count > 0 Then
                cboCustomer.SelectedIndex = -1
            End If

            If cboQuotType.Items.Count > 0 Then
                cboQuotType.SelectedIndex = -1
            End If

            If cboTermsName.Items.Count > 0 Then
                cboTermsName.SelectedIndex = -1
            End If

            ' Rights are applied first. A Team caller with no wl_Title_empID then gets
            ' cboCreatedBy re-enabled, and its selection is cleared only when it is enabled, so a
            ' locked value stays.
            wp_CheckRightsOnLoad()

            If CallingMenu = CallingMenuList.Team Then
                If wl_Title_empID = 0 Then
                    cboCreatedBy.Enabled = True
                End If

            End If

            If cboCreatedBy.Enabled = True Then cboCreatedBy.SelectedIndex = -1

            ' Combo lists are refilled only when flagged, and the flag is reset afterwards.
            If wb_Reload_Type = True Then
                wp_FillCbo_QuotType()
                wb_Reload_Type = False
            End If
            If wb_Reload_QuotationTerms = True Then
                wp_FillCbo_TermsName()
                wb_Reload_QuotationTerms = False
            End If

            ' Outside edition 5 the employee list is refilled here when flagged.
            If lg_Edition <> 5 Then
                If wb_Reload_CreatedBy = True Then
                    wp_fill_CboEmployee()
                    wb_Reload_CreatedBy = False
                End If
            End If

            wodt_TermsDetails.Clear()
            txtLead.Text = ""
            btnCustomer.Visible = False
            btnContract.Visible = False
            btnCustomer.Tag = ""
            btnContract.Tag = ""
            ' Follows the -1 reset above and leaves cboTermsName on the item whose value is 0, if
            ' any.
            cboTermsName.SelectedValue = 0
            ' Edition 5 also refreshes its counts.
            If lg_Edition = 5 Then wp_TotalCount()
        Catch ae As Exception
            MsgBox(ae.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Takes qhID from the grid's current row and deletes the header with its details, taxes and
    ''' terms in one transaction. On success the list is refilled and a new entry started. Any
    ''' failure, including having no current row, rolls back and is shown.
    ''' </summary>
    Public Sub wp_Delete() Implements ITransaction.wp_Delete
        Dim wstr_sql As String
        Dim wtr_newTrans As New clsDataStore.Access.Transaction
        Try
            wtr_newTrans.BeginTransaction()
            ' Also stored in the form field wl_qhID.
            wl_qhID = grdQuotation.CurrentRow.Cells("qhID").Value

            wstr_sql = " DELETE FROM QuotationHeader WHERE qhID=" & wl_qhID
            wtr_newTrans.DeleteStatement(wstr_sql)

            wstr_sql = " DELETE FROM QuotationDetails WHERE qhID=" & wl_qhID
            wtr_newTrans.DeleteStatement(wstr_sql)

            wstr_sql = "DELETE FROM QuotationTax WHERE qhID = " & wl_qhID
            wtr_newTrans.DeleteStatement(wstr_sql)

            wstr_sql = "DELETE FROM QuotationTerms WHERE qhID = " & wl_qhID
            wtr_newTrans.DeleteStatement(wstr_sql)

            wtr_newTrans.CommitTransaction()
            MsgBox("Quotation Deleted.", MsgBoxStyle.Information, "QuotationTracker")
            wp_Fill()
            wp_New(0)

        Catch ae As Exception
            wtr_newTrans.RollbackTransaction()
            MsgBox(ae.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Builds the terms table: qtcStaticID is an auto-increment key from 1, qtID is 0 for a term
    ''' not yet saved, and IsDeleted and IsDirty are the flags wp_Add checks. It is then filled.
    ''' </summary>
    Private Sub wp_TableFormat_TermsDetails()
        Try
            wodt_TermsDetails = New DataTable

            wodt_TermsDetails.Columns.Add.ColumnName = "qtcStaticID"
            wodt_TermsDetails.Columns("qtcStaticID").DataType = GetType(Long)
            ' The primary key lets Rows.Find locate a term by qtcStaticID.
            wodt_TermsDetails.PrimaryKey = New DataColumn() {wodt_TermsDetails.Columns("qtcStaticID")}
            wodt_TermsDetails.Columns("qtcStaticID").AutoIncrement = True
            wodt_TermsDetails.Columns("qtcStaticID").AutoIncrementSeed = 1

            wodt_TermsDetails.Columns.Add.ColumnName = "qtID"
            wodt_TermsDetails.Columns("qtID").DataType = GetType(Long)
            ' qtID 0 marks a term that has no database id yet.
            wodt_TermsDetails.Columns("qtID").DefaultValue = 0

            wodt_TermsDetails.Columns.Add.ColumnName = "qtTerms"
            wodt_TermsDetails.Columns("qtTerms").DataType = GetType(String)
            wodt_TermsDetails.Columns("qtTerms").DefaultValue = ""
            wodt_TermsDetails.Columns.Add.ColumnName = "IsDeleted"
            wodt_TermsDetails.Columns("IsDeleted").DataType = GetType(Boolean)
            ' New rows start neither deleted nor dirty, so wp_Add ignores them until they are
            ' flagged.
            wodt_TermsDetails.Columns("IsDeleted").DefaultValue = False
            wodt_TermsDetails.Columns.Add.ColumnName = "IsDirty"
            wodt_TermsDetails.Columns("IsDirty").DataType = GetType(Boolean)
            wodt_TermsDetails.Columns("IsDirty").DefaultValue = False

            ' Filled only after the schema is complete, so rows get the defaults and key set
            ' above.
            wp_fillgrd_TermsDetails_Datatable()
        Catch ae As Exception
            MsgBox(ae.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

End Class
