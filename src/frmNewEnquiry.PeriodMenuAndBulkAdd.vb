' Drives part of the enquiry form in three ways. Quick date-range menu items fill the from and to
' pickers, a pasted block of spreadsheet text becomes product rows, and a confirmed command marks
' every product row deleted. Each period item hands two local dates to a clsApp.DatePeriod routine
' and copies them into dtpFromDate and dtpToDate with both check boxes ticked, while the all-dates
' item only clears the check boxes. The paste path runs in a fixed order: the clipboard text is
' checked for the exact header line, each data line is matched against product and brand lookup
' combo boxes and added to dt_EnqProdDetail, the amount boxes are recomputed from that table, and
' wp_TotalCount is called. Product rows are never removed here: delete-all sets IsDeleted to
' "TRUE", and the amount total counts only rows whose IsDeleted is "FALSE".
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl
Imports System.Windows.Forms
Imports Microsoft.Office.Interop
Imports System.Math
Partial Public Class frmNewEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Returns True only when cboDateFilter has a selected item or some selected text. On failure
    ''' it flags the combo through ErrNewEnquiry and moves focus there so the user sees which field
    ''' is wrong. If an exception is caught, no Return runs, so the function yields the Boolean
    ''' default False.
    ''' </summary>
    Private Function wf_IsValid_DateFilter() As Boolean
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try

            ' Both conditions must hold for the error: an index of -1 together with empty selected
            ' text means nothing was chosen.
            If cboDateFilter.SelectedIndex = -1 And cboDateFilter.SelectedText = "" Then
                ErrNewEnquiry.SetError(cboDateFilter, "Please select date.")
                cboDateFilter.Focus()
                Return False
            End If

            ' Clears any earlier error message so a corrected field stops showing the warning.
            ErrNewEnquiry.SetError(cboDateFilter, "")

            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        Finally
            ' Runs on every exit path, including the early Return False, so the wait cursor does
            ' not stay on after validation.
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
        End Try
    End Function

#Region "Transaction Period SubMenu"
    ''' <summary>
    ''' Each period handler below follows the same steps: the DatePeriod routine receives the two
    ''' local dates, then both pickers are ticked and given those values. The cursor is reset after
    ''' the Try rather than in a Finally, and that line still runs after a caught error because the
    ''' Catch does not rethrow.
    ''' </summary>
    Private Sub tsmiQPreviousWeek_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQPreviousWeek.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim dteFromDate, dteToDate As DateTime
        Try

            ' The pickers take whatever values the locals hold after this call. If the call
            ' throws, the pickers keep their earlier values and the message is shown instead.
            clsApp.DatePeriod.Previous.Week(dteFromDate, dteToDate)
            ' Ticking both check boxes makes both bounds active; tsmiQAll_Click is the only
            ' handler here that clears them again.
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = dteFromDate
            dtpToDate.Value = dteToDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
    Private Sub tsmiQPreviousMonth_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQPreviousMonth.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim dteFromDate, dteToDate As DateTime
        Try

            clsApp.DatePeriod.Previous.Month(dteFromDate, dteToDate)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = dteFromDate
            dtpToDate.Value = dteToDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow

    End Sub
    Private Sub tsmiQPreviousYear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQPreviousYear.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim dteFromDate, dteToDate As DateTime
        Try

            clsApp.DatePeriod.Previous.Year(dteFromDate, dteToDate)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = dteFromDate
            dtpToDate.Value = dteToDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
    Private Sub tsmiQCurrentToday_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQCurrentToday.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim dteFromDate, dteToDate As DateTime
        Try

            clsApp.DatePeriod.Current.Today(dteFromDate, dteToDate)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = dteFromDate
            dtpToDate.Value = dteToDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow

    End Sub
    Private Sub tsmiQCurrentWeek_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQCurrentWeek.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim dteFromDate, dteToDate As DateTime
        Try

            clsApp.DatePeriod.Current.Week(dteFromDate, dteToDate)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = dteFromDate
            dtpToDate.Value = dteToDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
    Private Sub tsmiQCurrentMonth_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQCurrentMonth.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim dteFromDate, dteToDate As DateTime
        Try
            clsApp.DatePeriod.Current.Month(dteFromDate, dteToDate)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = dteFromDate
            dtpToDate.Value = dteToDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
    Private Sub tsmiQCurrentYear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQCurrentYear.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim dteFromDate, dteToDate As DateTime
        Try

            clsApp.DatePeriod.Current.Year(dteFromDate, dteToDate)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = dteFromDate
            dtpToDate.Value = dteToDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
    Private Sub tsmiQNextWeek_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQNextWeek.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim dteFromDate, dteToDate As DateTime
        Try

            clsApp.DatePeriod.Next.Week(dteFromDate, dteToDate)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = dteFromDate
            dtpToDate.Value = dteToDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
    Private Sub tsmiQNextMonth_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQNextMonth.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim dteFromDate, dteToDate As DateTime
        Try

            clsApp.DatePeriod.Next.Month(dteFromDate, dteToDate)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = dteFromDate
            dtpToDate.Value = dteToDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow

    End Sub
    Private Sub tsmiQNextYear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQNextYear.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim dteFromDate, dteToDate As DateTime
        Try

            clsApp.DatePeriod.Next.Year(dteFromDate, dteToDate)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = dteFromDate
            dtpToDate.Value = dteToDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
    ''' <summary>
    ''' The financial-year items differ from the others only in building a FinancialYear instance
    ''' and calling its Previous, Current or Next method. The instance is dropped right after the
    ''' dates are read.
    ''' </summary>
    Private Sub tsmiQFinancialYearPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQFinancialYearPrevious.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim dteFromDate, dteToDate As DateTime
        Try
            Dim frFY As New clsApp.DatePeriod.FinancialYear

            frFY.Previous(dteFromDate, dteToDate)
            frFY = Nothing
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = dteFromDate
            dtpToDate.Value = dteToDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow

    End Sub
    Private Sub tsmiQFinancialYearCurrent_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQFinancialYearCurrent.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim dteFromDate, dteToDate As DateTime
        Try
            Dim frFY As New clsApp.DatePeriod.FinancialYear

            frFY.Current(dteFromDate, dteToDate)
            frFY = Nothing
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = dteFromDate
            dtpToDate.Value = dteToDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow

    End Sub
    Private Sub tsmiQFinancialYearNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQFinancialYearNext.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim dteFromDate, dteToDate As DateTime
        Try
            Dim frFY As New clsApp.DatePeriod.FinancialYear

            frFY.Next(dteFromDate, dteToDate)
            frFY = Nothing
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = dteFromDate
            dtpToDate.Value = dteToDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Only the Checked flags change; the picker values are left as they were, so choosing a period
    ''' afterwards ticks them again with new dates.
    ''' </summary>
    Private Sub tsmiQAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQAll.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            dtpFromDate.Checked = False
            dtpToDate.Checked = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
#End Region

#Region "ProductBulkAddExcel"
    Private Sub tsmProdcutBulkAddExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmProdcutBulkAddExcel.Click

    End Sub
    ''' <summary>
    ''' Adds one dt_EnqProdDetail row per data line of the pasted text, then refreshes txtAmount and
    ''' txtTotalAmount and reports counts. The caller has already checked that the first line is the
    ''' header. Lines whose product is not in the product list are skipped and counted in
    ''' int_ProdMissing. An unknown brand does not skip the line; it stores brand 0 and is counted
    ''' in int_bndMisMatch when brand text was given.
    ''' </summary>
    Private Sub wp_ProductBulkAddExcel(ByVal ClipBoard As String)

        Dim objrow As DataRow
        Dim input As New ComboBox
        Dim db_TotProdQty, db_CheckTotAmount As Double
        Dim int_AddCount, int_bndMisMatch, int_ProdMissing As Int64
        int_AddCount = 0
        int_ProdMissing = 0
        int_bndMisMatch = 0
        Dim AryLine As String()
        Dim str_CopyLines As String = ""
        Dim str_Aryline As String()
        Dim str_sql As String
        Dim AryQuoted As String
        Dim _maxLength As Long
        Dim _newString As String = ""

        Try
            ' The product list is loaded only when the combo is empty, so the query runs once
            ' while the list stays loaded; only active products are read, sorted by name.
            If cboSysProductUpload.Items.Count = 0 Then
                str_sql = "SELECT ProdID, ProdName FROM Product " & _
                " WHERE ProdIsActive = " & ClsValueParser.BooleanValue(True) & _
                " ORDER BY ProdName"

                cboSysProductUpload.DataSource = clsDataStore.Access.FillStatement(str_sql)
                cboSysProductUpload.DisplayMember = "ProdName"
                cboSysProductUpload.ValueMember = "ProdID"

                input.DataSource = clsDataStore.Access.FillStatement(str_sql)
                cboSysProductUpload.DisplayMember = "ProdName"
                cboSysProductUpload.ValueMember = "ProdID"
            End If

            ' Leaves no product selected before matching starts.
            If cboSysProductUpload.Items.Count > 0 Then
                cboSysProductUpload.SelectedIndex = 0
                cboSysProductUpload.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            str_sql = Nothing
        End Try

        Try
            ' Same one-time load, here for active brands, which are used to resolve each line's
            ' second field.
            If cboSysBrandUpload.Items.Count = 0 Then
                str_sql = "SELECT bndID, bndName FROM Brand " & _
                   " WHERE bndIsActive = " & ClsValueParser.BooleanValue(True) & _
                   " ORDER BY bndName"

                cboSysBrandUpload.DataSource = clsDataStore.Access.FillStatement(str_sql)
                cboSysBrandUpload.DisplayMember = "bndName"
                cboSysBrandUpload.ValueMember = "bndID"
            End If

            If cboSysBrandUpload.Items.Count > 0 Then
                cboSysBrandUpload.SelectedIndex = 0
                cboSysBrandUpload.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            str_sql = Nothing
        End Try

        ' Line feeds are removed and the text is split on carriage returns, so CR LF pairs end
        ' lines. For example, a header then one data line, each ending in CR LF, yields three
        ' entries: the header, the data line and a trailing empty string, which the empty check
        ' below skips.
        str_CopyLines = ClipBoard.Replace(vbLf, "")
        AryLine = str_CopyLines.Split(CChar(vbCr))

        Dim int_Row As Integer = 0
        Dim int_Cols As Integer = 0
        Dim str_ColumnNames As String = "Product" & cFT & "Brand" & cFT & "Model" & cFT & "Qty" & cFT & "Rate" & cFT & "Description"
        For Each str_Line As String In AryLine
            ' The header is skipped wherever it appears, not just on the first line.
            If str_Line <> str_ColumnNames Then
                If Not str_Line = "" Then
                    ' Fields are read by position after splitting on cFT: 0 product, 1 brand, 2
                    ' model, 3 qty, 4 rate, 5 description.
                    str_Aryline = str_Line.Split(cFT)
                    ' Clearing text and index before assigning the product text means
                    ' SelectedIndex stays -1 unless this line's text matches an item, so a line
                    ' cannot inherit the previous line's selection.
                    cboSysProductUpload.Text = ""
                    cboSysProductUpload.SelectedIndex = -1
                    cboSysProductUpload.Text = str_Aryline(0)

                    ' No matching product: the line is skipped entirely and only counted.
                    If cboSysProductUpload.SelectedIndex = -1 Then
                        int_ProdMissing += 1
                    Else

                        objrow = dt_EnqProdDetail.NewRow

                        ' Fields 1 to 5 are read inside this Try. A line with fewer than six
                        ' fields raises here, the error is shown, and the row is not added.
                        ' int_AddCount is increased only once the row has been added.
                        Try
                            objrow.Item("ProdID") = cboSysProductUpload.SelectedValue
                            objrow.Item("ProdName") = str_Aryline(0)

                            cboSysBrandUpload.Text = ""
                            cboSysBrandUpload.SelectedIndex = -1
                            cboSysBrandUpload.Text = str_Aryline(1)

                            ' A blank brand field is accepted without counting; only non-empty
                            ' brand text that matches nothing adds to the mismatch count.
                            If cboSysBrandUpload.SelectedIndex = -1 Then
                                objrow.Item("bndID") = 0
                                objrow.Item("bndName") = ""
                                If Not str_Aryline(1) = "" Then
                                    int_bndMisMatch += 1
                                End If
                            Else
                                objrow.Item("bndID") = cboSysBrandUpload.SelectedValue
                                objrow.Item("bndName") = str_Aryline(1)
                            End If

                            'Model
                            _maxLength = 0
                            _newString = ""
                            If str_Aryline(2) = "" Then
                                _newString = ""
                            Else
                                ' Single quotes are doubled before trimming and cutting to 50
                                ' characters, so each quote counts twice toward the limit: O'Neil
                                ' X becomes O''Neil X, which is nine characters.
                                _newString = Trim(str_Aryline(2).Replace("'", "''"))
                                _maxLength = _newString.Length
                                If _maxLength > 50 Then _maxLength = 50
                                _newString = _newString.Substring(0, _maxLength)
                            End If
                            objrow.Item("epModel") = _newString

                            'Qty
                            If str_Aryline(3) = "" Then
                                objrow.Item("Qty") = 0
                            Else
                                If IsNumeric(str_Aryline(3)) Then
                                    ' Quantity is rounded to four decimals as a Decimal, then
                                    ' stored as a Double; 2.34567 becomes 2.3457. Blank or
                                    ' non-numeric text stores 0.
                                    db_TotProdQty = Convert.ToDouble((Decimal.Round(CDec(str_Aryline(3)), 4)))
                                    objrow.Item("Qty") = db_TotProdQty
                                Else
                                    objrow.Item("Qty") = 0
                                End If
                            End If

                            'Rate
                            If str_Aryline(4) = "" Then
                                objrow.Item("Rate") = 0
                            Else
                                If IsNumeric(str_Aryline(4)) Then
                                    ' Rate is rounded to two decimals, and Decimal.Round rounds
                                    ' midpoints to even by default, so 1.125 becomes 1.12. The
                                    ' amount computed next multiplies this by the quantity and
                                    ' rounds to two places: 2.3457 times 10.25 is 24.043425,
                                    ' stored as 24.04.
                                    objrow.Item("Rate") = Decimal.Round(CDec(str_Aryline(4)), 2)
                                Else
                                    objrow.Item("Rate") = 0
                                End If
                            End If

                            'amount
                            objrow.Item("Amount") = Math.Round(CDouble(objrow.Item("Qty")) * objrow.Item("Rate"), 2)

                            'Description
                            _maxLength = 0
                            AryQuoted = ""
                            If str_Aryline(5) = "" Then
                                AryQuoted = ""
                            Else
                                ' Description gets the same quote doubling and trimming as the
                                ' model, capped at 255 characters.
                                AryQuoted = Trim(str_Aryline(5).Replace("'", "''"))
                                _maxLength = AryQuoted.Length
                                If _maxLength > 255 Then _maxLength = 255
                                AryQuoted = AryQuoted.Substring(0, _maxLength)
                            End If
                            objrow.Item("epDescription") = AryQuoted

                            dt_EnqProdDetail.Rows.Add(objrow)
                            int_AddCount += 1
                            objrow = Nothing

                        Catch ex As Exception
                            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
                        Finally
                            objrow = Nothing
                        End Try
                    End If
                End If
            End If
        Next

        ' The total is recalculated over the whole table, so rows that were present before the
        ' paste count too. A row counts only when its IsDeleted value equals "FALSE"; this method
        ' never sets that column on the new rows.
        db_CheckTotAmount = 0
        For Each dr_current As DataRow In dt_EnqProdDetail.Rows
            If dr_current("IsDeleted") = "FALSE" Then
                db_CheckTotAmount = dr_current("amount") + db_CheckTotAmount
            End If
        Next

        ' Both amount boxes receive the same rounded sum.
        txtAmount.Text = Math.Round(db_CheckTotAmount, 2)
        txtTotalAmount.Text = Math.Round(db_CheckTotAmount, 2)

        ' A missing product takes priority over brand mismatches in choosing the message. The
        ' mismatch messages report every count, and a clean paste reports just the number of rows
        ' added.
        If int_ProdMissing > 0 Then
            MsgBox("Product where missing or not avalible in the product master" & vbCrLf & _
                        "  Product Name Mismatch : " & int_ProdMissing & " (skipped)" & vbCrLf & _
                        "  Brand Name Mismatch : " & int_bndMisMatch & vbCrLf & _
                        "  Total Uploaded : " & int_AddCount, MsgBoxStyle.Critical)
        Else
            If int_bndMisMatch > 0 Then
                MsgBox("Brand not avalible in the Brand master" & vbCrLf & _
                            "  Brand Name Mismatch : " & int_bndMisMatch & vbCrLf & _
                            "  Total Uploaded : " & int_AddCount, MsgBoxStyle.Exclamation)
            Else
                MsgBox(int_AddCount & " products added sucessfully.", MsgBoxStyle.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts the paste only when the first line equals the header exactly, field names and
    ''' separators included; data lines are not examined here. An empty clipboard splits to a single
    ''' empty entry and is rejected.
    ''' </summary>
    Private Function wf_IsValid_BulkAddExcel(ByVal ClipBoard As String) As Boolean
        Dim str_CopyLines As String = ClipBoard.Replace(vbLf, "")
        Dim AryLine As String()
        AryLine = str_CopyLines.Split(CChar(vbCr))

        Dim int_Row As Integer = 0
        Dim int_Cols As Integer = 0
        If AryLine(0) = "Product" & cFT & "Brand" & cFT & "Model" & cFT & "Qty" & cFT & "Rate" & cFT & "Description" Then
            Return True

        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Reads the clipboard text once and passes the same string to both the header check and the
    ''' import, then calls wp_TotalCount after the rows are added.
    ''' </summary>
    Private Sub tsmProdcutBulkAddExcelPaste_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmProdcutBulkAddExcelPaste.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try

            Dim str_ClipBoard As String = Clipboard.GetText
            If wf_IsValid_BulkAddExcel(str_ClipBoard) Then
                wp_ProductBulkAddExcel(str_ClipBoard)
                wp_TotalCount()
            Else
                MsgBox("Check you Excel Header Format. " & vbCrLf & _
                       "Please contact Galbetia for more details.", MsgBoxStyle.Critical, "Invalid Excel Header Format.")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Puts on the clipboard the exact header string that wf_IsValid_BulkAddExcel expects, so data
    ''' entered under it in a sheet and copied back passes the header check.
    ''' </summary>
    Private Sub tsmProdcutBulkAddExcelCopyHeader_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmProdcutBulkAddExcelCopyHeader.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            Dim _FormatHeader As String = ""
            'copy Header to clipboard
            _FormatHeader = "Product" & cFT & _
                            "Brand" & cFT & _
                            "Model" & cFT & _
                            "Qty" & cFT & _
                            "Rate" & cFT & _
                            "Description"

            Clipboard.SetText(_FormatHeader)
            MsgBox("Bulk upload header format copied to clipboard.", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
#End Region

#Region "DeleteAll"
    ''' <summary>
    ''' Marks every product row deleted once the user types the confirmation phrase exactly. The
    ''' rows stay in dt_EnqProdDetail with IsDeleted set to "TRUE", and as the message tells the
    ''' user, the change still needs a Save.
    ''' </summary>
    Private Sub tsmProdcutDeleteAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmProdcutDeleteAll.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim objrow As DataRow
        Dim str_CheckDeleteAll As String = ""
        Try

            str_CheckDeleteAll = InputBox("Do you wish to delete all the products." & vbCrLf & _
                                          "To confirm please enter" & vbCrLf & vbCrLf & _
                                          "Delete All", "Delete All Products?")
            Select Case str_CheckDeleteAll
                ' An empty answer does nothing; InputBox also returns an empty string when the
                ' user cancels.
                Case ""
                Case "Delete All"
                    For Each objrow In dt_EnqProdDetail.Rows
                        objrow.Item("IsDeleted") = "TRUE"
                    Next
                    ' The tab caption takes its count from the grid's RowCount at this point.
                    Me.utcNewEnquiry.Tabs.Item("EHProductDetails").Text = "Products (" & grdProductDetail.RowCount & ")"

                    ' The totals are zeroed directly rather than summed, which gives the same
                    ' result because no row now has IsDeleted equal to "FALSE".
                    txtAmount.Text = 0
                    txtTotalAmount.Text = 0

                    MsgBox("All products for selected Leads have been marked as deleted." & vbCrLf & _
                           "Please click on Save, to confirm the changes", MsgBoxStyle.Information)
                ' Any other text, including the phrase typed in a different letter case, cancels
                ' the deletion.
                Case Else
                    MsgBox("Deletion failed." & vbCrLf & _
                           "Please note Delete All is case sensitive. ", MsgBoxStyle.Critical)
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub
#End Region

End Class
