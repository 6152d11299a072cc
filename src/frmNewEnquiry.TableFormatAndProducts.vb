' Sets up and drives the enquiry form's in-memory detail tables and lookup lists. wp_TableFormat
' builds four DataTables for product lines, attachments, links and FTP files. Each table is keyed
' by an auto-incrementing static ID, carries an IsDeleted flag, and is bound to its grid as soon
' as it is built, through a fill method that hides flagged rows. The product add, edit and delete
' routines pass the shared dt_EnqProdDetail to a dialog or flag a row, then re-add the amounts of
' unflagged rows into the amount boxes. Other routines load the enquiry grid from SQL, fill combo
' boxes from usrChild and show the current employee name, each catching its own exceptions and
' reporting them in a QuotationTracker message box.
Option Explicit On
Partial Public Class frmNewEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Rebuilds all four tables from scratch, so any rows they held are dropped and each grid is
    ''' rebound to a new, empty table. An exception part way through skips every later table and its
    ''' fill call, while the tables built before it stay built and bound.
    ''' </summary>
    Private Sub wp_TableFormat()
        Try
            dt_EnqProdDetail = New DataTable
            dt_EnqProdDetail.Columns.Add().ColumnName = "EPDetailStaticID"
            dt_EnqProdDetail.Columns.Item("EPDetailStaticID").DataType = GetType(System.Int64)
            ' The primary key is what lets wp_DeleteProductDetail look rows up with Rows.Find.
            ' With AutoIncrement and seed 1, the first added row gets 1, the next 2, and so on,
            ' separately from EPID, which defaults to 0.
            dt_EnqProdDetail.PrimaryKey = New DataColumn() {dt_EnqProdDetail.Columns.Item("EPDetailStaticID")}
            dt_EnqProdDetail.Columns.Item("EPDetailStaticID").AutoIncrement = True
            dt_EnqProdDetail.Columns.Item("EPDetailStaticID").AutoIncrementSeed = 1

            dt_EnqProdDetail.Columns.Add().ColumnName = "EPID"
            dt_EnqProdDetail.Columns.Item("EPID").DataType = GetType(System.Int64)
            dt_EnqProdDetail.Columns.Item("EPID").DefaultValue = 0

            dt_EnqProdDetail.Columns.Add().ColumnName = "ProdID"
            dt_EnqProdDetail.Columns.Item("ProdID").DataType = GetType(System.Int64)
            dt_EnqProdDetail.Columns.Item("ProdID").DefaultValue = 0

            dt_EnqProdDetail.Columns.Add().ColumnName = "ProdName"
            dt_EnqProdDetail.Columns.Item("ProdName").DataType = GetType(System.String)
            dt_EnqProdDetail.Columns.Item("ProdName").DefaultValue = ""

            dt_EnqProdDetail.Columns.Add().ColumnName = "bndID"
            dt_EnqProdDetail.Columns.Item("bndID").DataType = GetType(System.Int64)
            dt_EnqProdDetail.Columns.Item("bndID").DefaultValue = 0

            dt_EnqProdDetail.Columns.Add().ColumnName = "bndName"
            dt_EnqProdDetail.Columns.Item("bndName").DataType = GetType(System.String)
            dt_EnqProdDetail.Columns.Item("bndName").DefaultValue = ""

            dt_EnqProdDetail.Columns.Add().ColumnName = "epModel"
            dt_EnqProdDetail.Columns.Item("epModel").DataType = GetType(System.String)
            dt_EnqProdDetail.Columns.Item("epModel").DefaultValue = ""

            dt_EnqProdDetail.Columns.Add().ColumnName = "Qty"
            dt_EnqProdDetail.Columns.Item("Qty").DataType = GetType(System.Double)
            dt_EnqProdDetail.Columns.Item("Qty").DefaultValue = 0

            dt_EnqProdDetail.Columns.Add().ColumnName = "Rate"
            dt_EnqProdDetail.Columns.Item("Rate").DataType = GetType(System.Double)
            dt_EnqProdDetail.Columns.Item("Rate").DefaultValue = 0

            dt_EnqProdDetail.Columns.Add().ColumnName = "Amount"
            dt_EnqProdDetail.Columns.Item("Amount").DataType = GetType(System.Double)
            ' Amount defaults to 0, so a row added without it still adds cleanly in the total
            ' loops. Those loops read "amount" in lower case, which resolves to this column
            ' because DataTable column lookup ignores case when no other column differs only by
            ' case.
            dt_EnqProdDetail.Columns.Item("Amount").DefaultValue = 0


            dt_EnqProdDetail.Columns.Add().ColumnName = "epDescription"
            dt_EnqProdDetail.Columns.Item("epDescription").DataType = GetType(System.String)
            dt_EnqProdDetail.Columns.Item("epDescription").DefaultValue = ""

            ' IsDeleted marks a soft delete. wp_DeleteProductDetail sets it to True instead of
            ' removing the row, the grid filter hides such rows, and the total loops skip them.
            dt_EnqProdDetail.Columns.Add().ColumnName = "IsDeleted"
            dt_EnqProdDetail.Columns.Item("IsDeleted").DataType = GetType(System.Boolean)
            dt_EnqProdDetail.Columns.Item("IsDeleted").DefaultValue = False
            ' Bound straight away, so the product grid shows the new empty table with its
            ' deleted-row filter already in place.
            wp_EnqProductDetail()
            'Attachment
            odt_EnqAttachment = New DataTable
            odt_EnqAttachment.Columns.Add().ColumnName = "AttStaticID"
            odt_EnqAttachment.Columns.Item("AttStaticID").DataType = GetType(System.Int64)
            ' Same key scheme as the product table: an auto-incrementing key starting at 1 that
            ' Rows.Find can search on.
            odt_EnqAttachment.PrimaryKey = New DataColumn() {odt_EnqAttachment.Columns.Item("AttStaticID")}
            odt_EnqAttachment.Columns.Item("AttStaticID").AutoIncrement = True
            odt_EnqAttachment.Columns.Item("AttStaticID").AutoIncrementSeed = 1

            odt_EnqAttachment.Columns.Add().ColumnName = "eaID"
            odt_EnqAttachment.Columns.Item("eaID").DataType = GetType(System.Int64)
            odt_EnqAttachment.Columns.Item("eaID").DefaultValue = 0

            odt_EnqAttachment.Columns.Add().ColumnName = "enqID"
            odt_EnqAttachment.Columns.Item("enqID").DataType = GetType(System.Int64)
            odt_EnqAttachment.Columns.Item("enqID").DefaultValue = 0

            odt_EnqAttachment.Columns.Add().ColumnName = "eaDate"
            ' No default is set for the date, so a new row holds DBNull here until a value is
            ' written.
            odt_EnqAttachment.Columns.Item("eaDate").DataType = GetType(Date)

            odt_EnqAttachment.Columns.Add().ColumnName = "eaFileName"
            odt_EnqAttachment.Columns.Item("eaFileName").DataType = GetType(System.String)
            odt_EnqAttachment.Columns.Item("eaFileName").DefaultValue = ""


            odt_EnqAttachment.Columns.Add().ColumnName = "eaFilePath"
            odt_EnqAttachment.Columns.Item("eaFilePath").DataType = GetType(System.String)
            odt_EnqAttachment.Columns.Item("eaFilePath").DefaultValue = ""

            odt_EnqAttachment.Columns.Add().ColumnName = "eaType_usrcID"
            odt_EnqAttachment.Columns.Item("eaType_usrcID").DataType = GetType(System.Int64)
            odt_EnqAttachment.Columns.Item("eaType_usrcID").DefaultValue = 0

            ' The attachment and FTP tables carry a text "Document Type" column next to the type
            ' ID. The link table has only the ID.
            odt_EnqAttachment.Columns.Add().ColumnName = "Document Type"
            odt_EnqAttachment.Columns.Item("Document Type").DataType = GetType(System.String)
            odt_EnqAttachment.Columns.Item("Document Type").DefaultValue = ""

            odt_EnqAttachment.Columns.Add().ColumnName = "eaRemarks"
            odt_EnqAttachment.Columns.Item("eaRemarks").DataType = GetType(System.String)
            odt_EnqAttachment.Columns.Item("eaRemarks").DefaultValue = ""

            odt_EnqAttachment.Columns.Add().ColumnName = "eaFileSize"
            odt_EnqAttachment.Columns.Item("eaFileSize").DataType = GetType(System.Double)
            odt_EnqAttachment.Columns.Item("eaFileSize").DefaultValue = 0

            odt_EnqAttachment.Columns.Add().ColumnName = "IsDeleted"
            odt_EnqAttachment.Columns.Item("IsDeleted").DataType = GetType(System.Boolean)
            odt_EnqAttachment.Columns.Item("IsDeleted").DefaultValue = False
            ' Bound right after the table is built, before the link and FTP tables exist.
            wp_FillAttachment()
            'Attachment End

            ' Link

            odt_EnqLink = New DataTable
            ' The link table follows the same pattern with el-prefixed columns, but it has no file
            ' size and no document type text.
            odt_EnqLink.Columns.Add().ColumnName = "elStaticID"
            odt_EnqLink.Columns.Item("elStaticID").DataType = GetType(System.Int64)
            odt_EnqLink.PrimaryKey = New DataColumn() {odt_EnqLink.Columns.Item("elStaticID")}
            odt_EnqLink.Columns.Item("elStaticID").AutoIncrement = True
            odt_EnqLink.Columns.Item("elStaticID").AutoIncrementSeed = 1

            odt_EnqLink.Columns.Add().ColumnName = "elID"
            odt_EnqLink.Columns.Item("elID").DataType = GetType(System.Int64)
            odt_EnqLink.Columns.Item("elID").DefaultValue = 0

            odt_EnqLink.Columns.Add().ColumnName = "enqID"
            odt_EnqLink.Columns.Item("enqID").DataType = GetType(System.Int64)
            odt_EnqLink.Columns.Item("enqID").DefaultValue = 0

            odt_EnqLink.Columns.Add().ColumnName = "elDate"
            odt_EnqLink.Columns.Item("elDate").DataType = GetType(Date)

            odt_EnqLink.Columns.Add().ColumnName = "elFilePath"
            odt_EnqLink.Columns.Item("elFilePath").DataType = GetType(System.String)
            odt_EnqLink.Columns.Item("elFilePath").DefaultValue = ""

            odt_EnqLink.Columns.Add().ColumnName = "elFileName"
            odt_EnqLink.Columns.Item("elFileName").DataType = GetType(System.String)
            odt_EnqLink.Columns.Item("elFileName").DefaultValue = ""

            odt_EnqLink.Columns.Add().ColumnName = "elType_usrcID"
            odt_EnqLink.Columns.Item("elType_usrcID").DataType = GetType(System.Int64)
            odt_EnqLink.Columns.Item("elType_usrcID").DefaultValue = 0

            odt_EnqLink.Columns.Add().ColumnName = "elRemarks"
            odt_EnqLink.Columns.Item("elRemarks").DataType = GetType(System.String)
            odt_EnqLink.Columns.Item("elRemarks").DefaultValue = ""

            odt_EnqLink.Columns.Add().ColumnName = "IsDeleted"
            odt_EnqLink.Columns.Item("IsDeleted").DataType = GetType(System.Boolean)
            odt_EnqLink.Columns.Item("IsDeleted").DefaultValue = False
            wp_FillLink()
            ' FTP

            odt_EnqFTP = New DataTable
            ' The FTP table mirrors the attachment table with ef-prefixed columns: its own
            ' auto-increment key, a type ID with its display text, a size and the IsDeleted flag.
            odt_EnqFTP.Columns.Add().ColumnName = "efStaticID"
            odt_EnqFTP.Columns.Item("efStaticID").DataType = GetType(System.Int64)
            odt_EnqFTP.PrimaryKey = New DataColumn() {odt_EnqFTP.Columns.Item("efStaticID")}
            odt_EnqFTP.Columns.Item("efStaticID").AutoIncrement = True
            odt_EnqFTP.Columns.Item("efStaticID").AutoIncrementSeed = 1

            odt_EnqFTP.Columns.Add().ColumnName = "efID"
            odt_EnqFTP.Columns.Item("efID").DataType = GetType(System.Int64)
            odt_EnqFTP.Columns.Item("efID").DefaultValue = 0

            odt_EnqFTP.Columns.Add().ColumnName = "enqID"
            odt_EnqFTP.Columns.Item("enqID").DataType = GetType(System.Int64)
            odt_EnqFTP.Columns.Item("enqID").DefaultValue = 0

            odt_EnqFTP.Columns.Add().ColumnName = "efDate"
            odt_EnqFTP.Columns.Item("efDate").DataType = GetType(Date)

            odt_EnqFTP.Columns.Add().ColumnName = "efFileName"
            odt_EnqFTP.Columns.Item("efFileName").DataType = GetType(System.String)
            odt_EnqFTP.Columns.Item("efFileName").DefaultValue = ""

            odt_EnqFTP.Columns.Add().ColumnName = "efFilePath"
            odt_EnqFTP.Columns.Item("efFilePath").DataType = GetType(System.String)
            odt_EnqFTP.Columns.Item("efFilePath").DefaultValue = ""

            odt_EnqFTP.Columns.Add().ColumnName = "efType_usrcID"
            odt_EnqFTP.Columns.Item("efType_usrcID").DataType = GetType(System.Int64)
            odt_EnqFTP.Columns.Item("efType_usrcID").DefaultValue = 0

            odt_EnqFTP.Columns.Add().ColumnName = "Document Type"
            odt_EnqFTP.Columns.Item("Document Type").DataType = GetType(System.String)
            odt_EnqFTP.Columns.Item("Document Type").DefaultValue = ""

            odt_EnqFTP.Columns.Add().ColumnName = "efRemarks"
            odt_EnqFTP.Columns.Item("efRemarks").DataType = GetType(System.String)
            odt_EnqFTP.Columns.Item("efRemarks").DefaultValue = ""

            odt_EnqFTP.Columns.Add().ColumnName = "efFileSize"
            odt_EnqFTP.Columns.Item("efFileSize").DataType = GetType(System.Double)
            odt_EnqFTP.Columns.Item("efFileSize").DefaultValue = 0

            odt_EnqFTP.Columns.Add().ColumnName = "IsDeleted"
            odt_EnqFTP.Columns.Item("IsDeleted").DataType = GetType(System.Boolean)
            odt_EnqFTP.Columns.Item("IsDeleted").DefaultValue = False

            ' The last binding in the chain. It runs only if none of the earlier steps threw.
            wp_FillFTP()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' A grid bound to a DataTable displays rows through its DefaultView, which is why the filter
    ''' is set on that view. Rows flagged IsDeleted True stay in the table but do not appear in
    ''' grdAttachment.
    ''' </summary>
    Private Sub wp_FillAttachment()
        Try
            'was done to hide the rows which are "deleted"
            odt_EnqAttachment.DefaultView.RowFilter = "IsDeleted = False"
            grdAttachment.DataSource = odt_EnqAttachment
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Same filter-then-bind pattern as wp_FillAttachment, applied to grdLink.
    ''' </summary>
    Private Sub wp_FillLink()
        Try
            'was done to hide the rows which are "deleted"
            odt_EnqLink.DefaultView.RowFilter = "IsDeleted = False"
            grdLink.DataSource = odt_EnqLink
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Same filter-then-bind pattern, applied to grdFTP.
    ''' </summary>
    Private Sub wp_FillFTP()
        Try
            'was done to hide the rows which are "deleted"
            odt_EnqFTP.DefaultView.RowFilter = "IsDeleted = False"
            grdFTP.DataSource = odt_EnqFTP
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Public entry that shows one enquiry in the enquiry grid and then loads it into the form
    ''' through wp_Retrieve.
    ''' </summary>
    Public Sub wp_FillByRemind()
        Try
            Dim ls_SQL As String
            ' ll_RemindEnqID and wl_Title_empID are joined into the text directly, so rows come
            ' back only when that enquiry is recorded against that employee. The LEFT JOINs keep
            ' the enquiry even with no matching employee or team; tName and empName are then null.
            ' The time column text comes from ClsFieldParser.FormatTimeField with the hhmm format
            ' and a ":" separator.
            ls_SQL = " SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " " & _
                ",Enquiry.cusID, Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAmount,Enquiry.enqAddress, " & _
                " Enquiry.enqMoblie, Enquiry.enqEmail, Team.tName, Employee.empName" & _
                " FROM (Enquiry LEFT JOIN Employee ON Enquiry.empID = Employee.empID) LEFT JOIN Team ON Team.tID=Enquiry.tID" & _
                " WHERE Enquiry.enqID=" & ll_RemindEnqID & " AND Enquiry.empID =" & wl_Title_empID &
                " ORDER by EnqId"

            ' The grid is bound to whatever FillStatement returns, without keeping it in
            ' odt_enquiry as wp_FillSearchData does.
            Me.grdNewEnquiry.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            ls_SQL = Nothing
            ' wl_enqID is assigned before wp_Retrieve runs, so the field already holds the
            ' reminded enquiry's ID during that call.
            wl_enqID = ll_RemindEnqID
            wp_Retrieve()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Same filter-then-bind pattern, hiding flagged product lines from grdProductDetail.
    ''' wp_TableFormat calls it once the product table is built.
    ''' </summary>
    Private Sub wp_EnqProductDetail()
        Try
            dt_EnqProdDetail.DefaultView.RowFilter = "IsDeleted=false"
            grdProductDetail.DataSource = dt_EnqProdDetail
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' ls_SQL has no declared type, so it arrives as Object and CStr turns it into the statement
    ''' text. The result is kept in odt_enquiry as well as bound. ClearSelection then leaves no grid
    ''' row highlighted after the load.
    ''' </summary>
    Private Sub wp_FillSearchData(ByVal ls_SQL)
        'Purpose: It Retrieve the data from Database and put the Recordset into DataSource OF the Grid
        Try
            odt_enquiry = clsDataStore.Access.FillStatement(CStr(ls_SQL))

            grdNewEnquiry.DataSource = odt_enquiry
            grdNewEnquiry.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub
    Private Sub wp_GetAttendedBy()
        Try
            ' Copies gs_EmployeeName into the attended-by box. The Try guards only this one
            ' assignment.
            txtAttendedBy.Text = gs_EmployeeName
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Each case number from 1 to 6 reloads one combo box from the active usrChild rows with a
    ''' fixed usrpID, sorted by name. Any other number matches no case and does nothing.
    ''' </summary>
    Private Sub wp_RefreshComboBox(ByVal number As Short)

        Try
            Dim ls_SQL As String
            'FILLS THE COMBO BOXES
            Select Case number
                ' Case 1 has its own Try, so its errors are reported there and never reach the
                ' outer Catch. Cases 2 to 6 fall through to the outer handler.
                Case 1
                    Try
                        ' The text for the active flag comes from
                        ' ClsValueParser.BooleanValue(True) rather than being written into the SQL
                        ' as a literal.
                        ls_SQL = "SELECT usrcID, usrcName from usrChild Where usrpID = " & 1 & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY usrcName ASC"
                        Me.cboCustType.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
                        Me.cboCustType.DisplayMember = "usrcName"
                        Me.cboCustType.ValueMember = "usrcID"
                        ' Binding a non-empty list selects its first item. Setting SelectedIndex
                        ' to -1 makes the box start blank, and the count check skips this when the
                        ' query returned no rows.
                        If cboCustType.Items.Count > 0 Then Me.cboCustType.SelectedIndex = -1
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
                    End Try

                Case 2
                    ls_SQL = "SELECT usrcID, usrcName from usrChild Where usrpID = " & 8 & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY usrcName ASC"
                    Me.cboRegion.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
                    Me.cboRegion.DisplayMember = "usrcName"
                    Me.cboRegion.ValueMember = "usrcID"
                    If cboRegion.Items.Count > 0 Then Me.cboRegion.SelectedIndex = -1
                Case 3
                    ls_SQL = "SELECT usrcID, usrcName from usrChild Where usrpID = " & 2 & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY usrcName ASC"
                    Me.cboSource.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
                    Me.cboSource.DisplayMember = "usrcName"
                    Me.cboSource.ValueMember = "usrcID"
                    If cboSource.Items.Count > 0 Then Me.cboSource.SelectedIndex = -1
                Case 4
                    ls_SQL = "SELECT usrcID, usrcName from usrChild Where usrpID = " & 11 & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY usrcName ASC"
                    Me.cboPriority.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
                    Me.cboPriority.DisplayMember = "usrcName"
                    Me.cboPriority.ValueMember = "usrcID"
                    If cboPriority.Items.Count > 0 Then Me.cboPriority.SelectedIndex = -1
                Case 5
                    ls_SQL = "SELECT usrcID, usrcName from usrChild Where usrpID = " & 12 & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY usrcName ASC"
                    Me.cboEnqStage.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
                    Me.cboEnqStage.DisplayMember = "usrcName"
                    Me.cboEnqStage.ValueMember = "usrcID"
                    If cboEnqStage.Items.Count > 0 Then Me.cboEnqStage.SelectedIndex = -1
                Case 6
                    ls_SQL = "SELECT usrcID, usrcName from usrChild Where usrpID = " & 10 & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY usrcName ASC"
                    Me.cboEnqType.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
                    Me.cboEnqType.DisplayMember = "usrcName"
                    Me.cboEnqType.ValueMember = "usrcID"
                    If cboEnqType.Items.Count > 0 Then Me.cboEnqType.SelectedIndex = -1
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Opens the product detail dialog on the shared product table, then recomputes the totals from
    ''' every unflagged row once the modal dialog closes.
    ''' </summary>
    Private Sub wp_AddProductDetail()
        Dim lo_AddProdDetail As New frmEnquiryProductDetail
        Dim ldr_DtRow As DataRow
        Dim ll_amount As Double

        Try
            ' 0 is passed here, whereas the edit path passes the static ID of the grid's current
            ' row.
            lo_AddProdDetail.StaticID = 0
            ' DataTable is a reference type, so the dialog works on this same table object. Any
            ' rows it adds or changes are what the loop below sums.
            lo_AddProdDetail.EnquiryProdDetail = dt_EnqProdDetail
            lo_AddProdDetail.ShowDialog()
            ll_amount = 0
            For Each ldr_DtRow In dt_EnqProdDetail.Rows
                ' The Boolean IsDeleted value is compared with the text "FALSE" through late
                ' binding, so only rows not flagged as deleted are counted. Example: live rows of
                ' 12.5 and 7.25 plus a flagged row of 100 give 19.75.
                If ldr_DtRow("IsDeleted") = "FALSE" Then
                    ll_amount = ldr_DtRow("amount") + ll_amount
                End If
            Next
            ' Both amount boxes receive the same total, rounded to two decimal places.
            Me.txtAmount.Text = CStr(Math.Round(ll_amount, 2))
            Me.txtTotalAmount.Text = CStr(Math.Round(ll_amount, 2))
            ' wp_TotalCount runs only when lg_Edition equals 5.
            If lg_Edition = 5 Then
                Call wp_TotalCount()
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        Finally
            ll_amount = 0
            ldr_DtRow = Nothing
            lo_AddProdDetail = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as wp_AddProductDetail, except the dialog gets the static ID of the grid's current
    ''' row. wp_TotalCount is not called afterwards.
    ''' </summary>
    Private Sub wp_EditProductDetail()
        Dim lo_EditProdDetail As New frmEnquiryProductDetail
        Dim ldr_DtRow As DataRow
        Dim ll_amount As Double

        Try
            ' The grid shows only unflagged rows, so a count of 0 means there is nothing to edit.
            ' The check also stops CurrentRow from being read on an empty grid. The error provider
            ' marks the grid beside the message.
            If grdProductDetail.RowCount() = 0 Then
                MsgBox("Please Select A Product To Edit", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "QuotationTracker")
                ErrNewEnquiry.SetError(grdProductDetail, "Please Select A Product To Edit")
                Exit Sub
            End If
            ' EPDetailStaticID is the table's primary key, which ties the selected grid row back
            ' to the DataTable row the dialog should open.
            lo_EditProdDetail.StaticID = CLng(grdProductDetail.CurrentRow.Cells("EPDetailStaticID").Value)
            lo_EditProdDetail.EnquiryProdDetail = dt_EnqProdDetail
            lo_EditProdDetail.ShowDialog()
            ll_amount = 0
            ' Totals are summed again from scratch, so edits, additions and flags made in the
            ' dialog are all reflected.
            For Each ldr_DtRow In dt_EnqProdDetail.Rows
                If ldr_DtRow("IsDeleted") = "FALSE" Then
                    ll_amount = ldr_DtRow("amount") + ll_amount
                End If
            Next
            Me.txtAmount.Text = CStr(Math.Round(ll_amount, 2))
            Me.txtTotalAmount.Text = CStr(Math.Round(ll_amount, 2))

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        Finally
            ll_amount = 0
            ldr_DtRow = Nothing
            lo_EditProdDetail = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Soft-deletes the current product line, then recomputes the totals the same way the add and
    ''' edit paths do.
    ''' </summary>
    Private Sub wp_DeleteProductDetail()
        Dim ldr_DtRow As DataRow
        Dim ll_amount As Double
        Dim ll_StaticID As Long
        Try
            ' As in the edit path, an empty grid means there is no row to flag, and CurrentRow is
            ' never read.
            If grdProductDetail.RowCount() = 0 Then
                MsgBox(" Please Select A Product To Delete.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "QuotationTracker")
                ErrNewEnquiry.SetError(grdProductDetail, "Please Select A Product To Delete.")
                Exit Sub
            End If
            ll_StaticID = CType(grdProductDetail.CurrentRow.Cells("EPDetailStaticID").Value, Long)
            ' Rows.Find searches on the primary key set in wp_TableFormat. The row stays in the
            ' table with IsDeleted True, so the grid filter hides it at once and the loop below
            ' leaves its amount out. If no row has that key, Find returns Nothing and the
            ' assignment throws into the Catch.
            dt_EnqProdDetail.Rows.Find(ll_StaticID).Item("IsDeleted") = True
            ll_amount = 0
            For Each ldr_DtRow In dt_EnqProdDetail.Rows
                If ldr_DtRow("IsDeleted") = "FALSE" Then
                    ll_amount = ldr_DtRow("amount") + ll_amount
                End If
            Next

            Me.txtAmount.Text = CStr(Math.Round(ll_amount, 2))
            Me.txtTotalAmount.Text = CStr(Math.Round(ll_amount, 2))
            ' As in the add path, the count refresh runs only when lg_Edition is 5.
            If lg_Edition = 5 Then
                Call wp_TotalCount()
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

End Class
