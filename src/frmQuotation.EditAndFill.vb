Option Explicit On

Imports System.Windows.Forms
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Documents.Excel
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports Microsoft.Office.Interop
Imports System.Globalization
Imports System.Data.SqlClient

Partial Public Class frmQuotation
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''Interface --------------------------------------------------------
    Public Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim wl_Quot_No As Long
        Dim wl_cusID, wl_LeadID As Long
        Dim wdt_Value As Object
        Dim wd_GrossTotal, wd_TaxAmount, wd_BilledAmount, wd_Rounding As Double
        Dim wl_qhType As Long
        Dim wl_tcID As Long
        Dim wl_Team As Long
        Dim wo_Rst As DataRow
        Dim ws_Cont As String
        Dim ws_Address As String
        Dim ws_CusName As String
        Dim ws_Sql As String
        Dim ws_qhRemark As String
        Dim ws_ThankYou As String
        Dim ws_TaxNo As String
        Dim wl_qtaxID, wl_qdID, wl_qtID As Long
        Dim wr_Row As DataRow
        Dim ws_qdDescription As String

        Dim ws_qtTerms As DataRow
        Dim ws_qtTermsDes As String

        ' One transaction covers the header update and every child insert, update and delete
        ' below. It is committed only at the end, and the Catch rolls it back, so the header and
        ' its lines are saved together or not at all.
        Dim Ao_Trans As New clsDataStore.Access.Transaction

        Try

            ' Every form value is read and converted before BeginTransaction, so text that cannot
            ' be converted throws before any SQL is issued. An empty box becomes 0 or an empty
            ' string instead of failing to convert. Val reads only the leading digits, so "12A"
            ' becomes 12.
            If txtQuotno.Text = "" Then
                wl_Quot_No = 0
            Else
                wl_Quot_No = Val(txtQuotno.Text)
            End If

            If txtGrossTotal.Text = "" Then
                wd_GrossTotal = 0
            Else
                ' CDbl throws on text that is not a number, which sends control to the Catch.
                ' Math.Round keeps two decimals, so 10.678 is stored as 10.68.
                wd_GrossTotal = Math.Round(CDbl(txtGrossTotal.Text), 2)
            End If

            If txtTaxAmount.Text = "" Then
                wd_TaxAmount = 0
            Else
                wd_TaxAmount = Math.Round(CDbl(txtTaxAmount.Text), 2)
            End If

            If txtBilledAmount.Text = "" Then
                wd_BilledAmount = 0
            Else
                wd_BilledAmount = Math.Round(CDbl(txtBilledAmount.Text), 2)
            End If

            If txtAddress.Text = "" Then
                ws_Address = ""
            Else
                ' Text values are placed inside single-quoted SQL literals, so each quote is
                ' doubled to keep the literal closed. For example, a'b becomes a''b.
                ws_Address = txtAddress.Text.Replace("'", "''")
            End If

            If txtCusName.Text = "" Then
                ws_CusName = ""
            Else
                ws_CusName = txtCusName.Text.Replace("'", "''")
            End If
            ' SelectedValue is Nothing when no item is selected, for example after the fill
            ' routine sets SelectedIndex to -1. That case is written as 0.
            If IsNothing(cboQuotType.SelectedValue) Then
                wl_qhType = 0
            Else
                wl_qhType = cboQuotType.SelectedValue
            End If
            If txtTaxNumber.Text = "" Then
                ws_TaxNo = ""
            Else
                ' Trim runs after the quotes are doubled, so only outer spaces are removed and the
                ' escaping is unaffected.
                ws_TaxNo = Trim(txtTaxNumber.Text.Replace("'", "''"))
            End If

            If txtContactPerson.Text = "" Then
                ws_Cont = ""
            Else
                ws_Cont = Trim(txtContactPerson.Text.Replace("'", "''"))
            End If

            If txtHeaderNote.Text = "" Then
                ws_qhRemark = ""
            Else
                ws_qhRemark = Trim(txtHeaderNote.Text.Replace("'", "''"))
            End If
            If txtThankYouNote.Text = "" Then
                ws_ThankYou = ""
            Else
                ws_ThankYou = Trim(txtThankYouNote.Text.Replace("'", "''"))
            End If
            If IsNothing(cboTermsName.SelectedValue) Then
                wl_tcID = 0
            Else
                wl_tcID = cboTermsName.SelectedValue
            End If
            ' The locals share their names with the form fields, so Me is needed to read the
            ' form's lead and customer IDs.
            wl_LeadID = Me.wl_LeadID


            wl_cusID = Me.wl_cusID

            ' The date is formatted as yyyy-MM-dd and wrapped in quotes, so it drops straight into
            ' the SET list as a string literal. This keeps the machine's date format out of the
            ' SQL.
            wdt_Value = "'" & Format(dtpQuotDate.Value, "yyyy-MM-dd") & "'"

            If txtRounding.Text = "" Then
                wd_Rounding = 0.0
            Else
                ' Val never throws here. Text it cannot read gives 0, and it always treats "." as
                ' the decimal separator.
                wd_Rounding = Val(txtRounding.Text)
            End If

            ' A team is read only when lg_Edition is 5. Every other edition writes tID as 0.
            If lg_Edition = 5 Then
                If IsNothing(cboTeam.SelectedValue) Then
                    wl_Team = 0
                Else
                    wl_Team = cboTeam.SelectedValue
                End If
            Else
                wl_Team = 0
            End If

            Ao_Trans.BeginTransaction()
            ' Each double is formatted with InvariantCulture, so the decimal separator is always
            ' ".". Without it, 1234.5 on a machine whose culture uses a comma would become
            ' "1234,5" and split into two SQL values. wl_qhID names the header row being edited.
            Ao_Trans.UpdateStatement(" UPDATE QuotationHeader SET " & _
                                    "qhNo=" & wl_Quot_No & ",qhDate=" & wdt_Value & "," & _
                                    "cusID =" & wl_cusID & " ,qhGrossAmount=" & wd_GrossTotal.ToString(CultureInfo.InvariantCulture) & "," & _
                                    "qhTaxAmount=" & wd_TaxAmount.ToString(CultureInfo.InvariantCulture) & ",qhNetAmount=" & wd_BilledAmount.ToString(CultureInfo.InvariantCulture) & " ," & _
                                    "qhName='" & ws_CusName & "',qhAddress='" & ws_Address & "', qhType_usrcID=" & wl_qhType & "," & _
                                     " qhContactPerson='" & ws_Cont & "',qhDescription='" & ws_qhRemark & "',qhDescriptionThankyou='" & ws_ThankYou & "'," & _
                                     " enqID=" & wl_LeadID & ",qhRounding=" & wd_Rounding.ToString(CultureInfo.InvariantCulture) & ", tcID=" & wl_tcID & ", qhTaxNo= '" & ws_TaxNo & "'," & _
                                     " tID=" & wl_Team & " " & _
                                  " WHERE qhID = " & wl_qhID)


            ' Each line row carries IsDirty and IsDeleted flags, and only dirty rows reach the
            ' database. A deleted row with qdID 0 was never stored, so it is skipped. A row with
            ' qdID 0 is inserted, and a row with a positive qdID is updated.
            For Each wo_Rst In wodt_Qproducts.Rows
                If wo_Rst.Item("IsDirty") = True Then
                    ws_qdDescription = ""
                    ' The description is read, escaped and trimmed once, so the insert and update
                    ' branches use the same text.
                    ws_qdDescription = (wo_Rst("qdDescription"))
                    ws_qdDescription = Trim(ws_qdDescription.Replace("'", "''"))
                    If wo_Rst("IsDeleted") = True Then
                        If wo_Rst.Item("qdID") > 0 Then
                            Ao_Trans.DeleteStatement("DELETE FROM QuotationDetails WHERE qdID = " & wo_Rst.Item("qdID"))
                        End If
                    Else
                        If wo_Rst.Item("qdID") = 0 Then
                            ' Quantities, rates and discounts go through Convert.ToString with
                            ' InvariantCulture for the same separator reason as the header. Model
                            ' and unit text have their quotes doubled inline.
                            wl_qdID = Ao_Trans.InsertStatement(" INSERT INTO QuotationDetails(qhID,prodID,bndID,qdModel,qdQty, qdUnit, qdRate,qdAmount,qdDiscountPercentage,qdDiscountAmount,qdDescription) " & _
                                                                "VALUES(" & wl_qhID & "," & wo_Rst.Item("prodID") & "," & wo_Rst.Item("bndID") & "," & _
                                                                " '" & wo_Rst.Item("qdModel").ToString().Replace("'", "''") & "'," & Convert.ToString(wo_Rst.Item("qdQty"), CultureInfo.InvariantCulture) & ", '" & wo_Rst.Item("qdUnit").ToString().Replace("'", "''") & "'," & Convert.ToString(wo_Rst.Item("qdRate"), CultureInfo.InvariantCulture) & "," & Convert.ToString(wo_Rst.Item("qdAmount"), CultureInfo.InvariantCulture) & "," & _
                                                                " " & Convert.ToString(wo_Rst.Item("qdDiscountPercentage"), CultureInfo.InvariantCulture) & "," & Convert.ToString(wo_Rst.Item("qdDiscountAmount"), CultureInfo.InvariantCulture) & ",'" & ws_qdDescription & "')")
                        ElseIf wo_Rst.Item("qdID") > 0 Then
                            ' qhID is rewritten on every update, which keeps the line tied to the
                            ' header being saved.
                            Ao_Trans.UpdateStatement(" UPDATE QuotationDetails SET" & _
                                                     " qhID = " & wl_qhID & "," & _
                                                     " prodID = " & wo_Rst.Item("prodID") & "," & _
                                                     " bndID = " & wo_Rst.Item("bndID") & "," & _
                                                     " qdModel = '" & wo_Rst.Item("qdModel").ToString().Replace("'", "''") & "'," & _
                                                     " qdQty=" & Convert.ToString(wo_Rst.Item("qdQty"), CultureInfo.InvariantCulture) & ", qdUnit='" & wo_Rst.Item("qdUnit").ToString().Replace("'", "''") & "',qdRate=" & Convert.ToString(wo_Rst.Item("qdRate"), CultureInfo.InvariantCulture) & "," & _
                                                     " qdAmount =" & Convert.ToString(wo_Rst.Item("qdAmount"), CultureInfo.InvariantCulture) & "," & _
                                                     " qdDiscountPercentage =" & Convert.ToString(wo_Rst.Item("qdDiscountPercentage"), CultureInfo.InvariantCulture) & "," & _
                                                     " qdDiscountAmount =" & Convert.ToString(wo_Rst.Item("qdDiscountAmount"), CultureInfo.InvariantCulture) & "," & _
                                                     " qdDescription ='" & ws_qdDescription & "'" & _
                                                     " WHERE qdID = " & wo_Rst.Item("qdID") & " ")
                        End If
                    End If
                End If
            Next
            ' Terms rows use the same flag scheme. wp_grdTerms_Clear marks every existing line
            ' IsDeleted and IsDirty, so stored lines with qtID greater than 0 are deleted here.
            ' wp_Add_TermsDetails adds template lines with qtID 0 and IsDirty set, so they are
            ' inserted. A template line that was loaded and then cleared has qtID 0 and IsDeleted
            ' set, so it never reaches the database.
            For Each ws_qtTerms In wodt_TermsDetails.Rows
                If ws_qtTerms.Item("IsDirty") = True Then
                    ws_qtTermsDes = ws_qtTerms.Item("qtTerms")
                    ws_qtTermsDes = Trim(ws_qtTermsDes.Replace("'", "''"))
                    If ws_qtTerms.Item("IsDeleted") = True Then
                        If ws_qtTerms.Item("qtID") > 0 Then
                            ws_Sql = "DELETE FROM QuotationTerms WHERE qtID = " & ws_qtTerms("qtID")
                            Ao_Trans.DeleteStatement(ws_Sql)
                        End If
                    Else
                        If ws_qtTerms.Item("qtID") = 0 Then
                            ws_Sql = "INSERT INTO QuotationTerms(qtTerms,qhID) VALUES('" & ws_qtTermsDes & "'," & wl_qhID & ")"
                            wl_qtID = Ao_Trans.InsertStatement(ws_Sql)
                        ElseIf ws_qtTerms.Item("qtID") > 0 Then
                            ws_Sql = "UPDATE QuotationTerms SET " & _
                                      " qtTerms = '" & ws_qtTermsDes & "' , qhID=" & wl_qhID & "" & _
                                      " WHERE qtID = " & ws_qtTerms.Item("qtID") & " "
                            Ao_Trans.UpdateStatement(ws_Sql)
                        End If
                    End If
                End If
            Next
            ' Tax rows follow the same pattern, using qtaxID 0 for new rows and a positive qtaxID
            ' for stored rows.
            For Each wr_Row In wodt_Qtax.Rows
                If wr_Row.Item("IsDirty") = True Then
                    If wr_Row.Item("IsDeleted") = True Then
                        If wr_Row.Item("qtaxID") > 0 Then
                            Ao_Trans.DeleteStatement("DELETE FROM QuotationTax WHERE qtaxID=" & wr_Row.Item("qtaxID"))
                        End If
                    Else
                        If wr_Row.Item("qtaxID") = 0 Then
                            wl_qtaxID = Ao_Trans.InsertStatement("INSERT INTO QuotationTax (qhID,taxID,qtaxTaxableItem,qtaxTaxableAmount,qtaxPercentage,qtaxAmount)" & _
                                " VALUES (" & wl_qhID & "," & wr_Row("taxID") & ",'" & wr_Row("qtaxTaxableItem").ToString().Replace("'", "''") & "'," & " " &
                                                Convert.ToString(wr_Row("qtaxTaxableAmount"), CultureInfo.InvariantCulture) & "," & Convert.ToString(wr_Row("qtaxPercentage"), CultureInfo.InvariantCulture) & "," &
                                                Convert.ToString(wr_Row("qtaxAmount"), CultureInfo.InvariantCulture) & ")")
                        ElseIf wr_Row.Item("qtaxID") > 0 Then
                            Ao_Trans.UpdateStatement("UPDATE QuotationTax SET qhID = " & wl_qhID & ",taxid=" & wr_Row("taxid") & _
                                       ",qtaxTaxableItem='" & wr_Row("qtaxTaxableItem").ToString().Replace("'", "''") & "',qtaxPercentage=" & Convert.ToString(wr_Row("qtaxPercentage"), CultureInfo.InvariantCulture) &
                                       ",qtaxAmount=" & Convert.ToString(wr_Row("qtaxAmount"), CultureInfo.InvariantCulture) & ",qtaxTaxableAmount=" & Convert.ToString(wr_Row("qtaxTaxableAmount"), CultureInfo.InvariantCulture) & " WHERE qtaxID=" & wr_Row("qtaxID"))
                        End If
                    End If
                End If
            Next
            ' The commit runs only after all three loops finish. An exception anywhere in them
            ' jumps to the Catch and undoes the header update as well.
            Ao_Trans.CommitTransaction()
            MsgBox("Quotation Saved.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "QuotationTracker")
        Catch ex As Exception
            Ao_Trans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Every zero discount percentage or amount in the products table is replaced with DBNull, so
    ''' those cells show as empty rather than 0.
    ''' </summary>
    Private Sub wp_Grid_Products_Formating()
        Dim wo_Rows As DataRow
        Dim wd_Val As Object
        Try

            ' The same DBNull.Value is assigned to both columns in every row.
            wd_Val = DBNull.Value

            For Each wo_Rows In wodt_Qproducts.Rows

                If wo_Rows.Item("qdDiscountPercentage") = 0 Then
                    wo_Rows.Item("qdDiscountPercentage") = wd_Val
                End If

                If wo_Rows.Item("qdDiscountAmount") = 0 Then
                    wo_Rows.Item("qdDiscountAmount") = wd_Val
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' The customer combo is filled before the quotation grid. The cursor is restored after the Try
    ''' block, so an error shows its message and still leaves an arrow cursor.
    ''' </summary>
    Public Sub wp_Fill() Implements ITransaction.wp_Fill
        Cursor = Cursors.WaitCursor
        Try


            Call wp_FillCbocustomer()
            Call wp_Fill_QuotationGrid()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try

        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Quotation types are the active usrChild rows whose usrpID is 17, sorted by name.
    ''' </summary>
    Private Sub wp_FillCbo_QuotType()
        Cursor = Cursors.WaitCursor
        Cursor = Cursors.WaitCursor
        Try
            Dim ws_sql As String
            ws_sql = "SELECT usrcID,usrcName FROM usrChild " & _
                     "WHERE usrpID=" & 17 & "AND usrcIsActive =" & ClsValueParser.BooleanValue(True) & _
                     " ORDER BY usrcName"

            cboQuotType.DataSource = clsDataStore.Access.FillStatement(ws_sql)
            cboQuotType.DisplayMember = "usrcName"
            cboQuotType.ValueMember = "usrcID"
            ' No type is preselected after binding, and wp_Edit saves that unselected state as
            ' qhType_usrcID 0.
            cboQuotType.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    Private Sub wp_FillCbo_TermsName()
        Cursor = Cursors.WaitCursor
        Cursor = Cursors.WaitCursor
        Try
            Dim ws_sql As String
            ' Editions 5 and 7, and licence type 3, use UNION ALL with a SELECT that has no FROM,
            ' which adds the NONE row exactly once. The other branch selects the NONE row FROM
            ' Terms, giving one copy per Terms row, and UNION removes the duplicates. In that
            ' branch an empty Terms table yields no NONE row at all.
            If lg_Edition = 5 Or lg_Edition = 7 Or lg_LicenseType = 3 Then
                ' The leading space in ' - NONE - ' sorts it ahead of most names under ORDER BY
                ' tcName.
                ws_sql = "SELECT tcID,tcName FROM Terms " & _
                         " WHERE tcIsActive =" & ClsValueParser.BooleanValue(True) & _
                         " UNION ALL " & _
                         " SELECT 0,' - NONE - ' " & _
                         " ORDER BY tcName "
            Else
                ws_sql = "SELECT tcID,tcName FROM Terms " & _
                         " WHERE tcIsActive =" & ClsValueParser.BooleanValue(True) & _
                         " UNION " & _
                         " SELECT 0,' - NONE - ' FROM Terms " & _
                         " ORDER BY tcName "
            End If


            cboTermsName.DataSource = clsDataStore.Access.FillStatement(ws_sql)
            cboTermsName.DisplayMember = "tcName"
            cboTermsName.ValueMember = "tcID"
            ' The selection is cleared after binding. Choosing NONE later gives value 0, which
            ' cboTermsName_SelectionChangeCommitted treats as clearing the terms lines.
            cboTermsName.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

End Class
