' Builds the in-memory tables for an enquiry's follow-ups, attachments, links, FTP files, products
' and contacts, binds each one to its grid, and styles the contact and quotation grids by column
' index. wp_TableFormat creates each table afresh in its wodt_ field, replacing any earlier
' instance and its rows. It then hands each table to a small routine that sets a row filter and
' assigns the grid's DataSource. Tables with an IsDeleted flag are filtered, so flagged rows
' disappear from the grid but stay in the table. Column styling reads grid columns by position, so
' it works only after the matching table is bound.
Partial Public Class frmLeadDetails
    Inherits System.Windows.Forms.Form

#Region "Variables"

#End Region

#Region "Table Style Properties"
    Private Sub wp_AddTableStylesToContacts()
        Try
            grdContact.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Regular, GraphicsUnit.Point)
            With grdContact
                ' The two ID columns are hidden but still carry their values in each bound row, so
                ' code that reads the current row can still get the contact and enquiry IDs.
                .Columns(0).Visible = False
                .Columns(0).HeaderText = "lConID"
                .Columns(0).Width = 150
                .Columns(0).Resizable = DataGridViewTriState.True
                .Columns(0).ReadOnly = True
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(1).Visible = False
                .Columns(1).HeaderText = "enqID"
                .Columns(1).Width = 150
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


                ' Only indexes 2 to 7 are visible: five columns of 200 plus the 360-wide address
                ' come to 1360 pixels before scrolling. Every column is ReadOnly, so contact
                ' values cannot be edited in grid cells.
                .Columns(2).HeaderText = "Name"
                .Columns(2).Width = 200
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(3).HeaderText = "Designation"
                .Columns(3).Width = 200
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(4).HeaderText = "Mobile No"
                .Columns(4).Width = 200
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).HeaderText = "Telephone No"
                .Columns(5).Width = 200
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(6).HeaderText = "Email"
                .Columns(6).Width = 200
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(7).HeaderText = "Address"
                .Columns(7).Width = 360
                .Columns(7).Resizable = DataGridViewTriState.True
                .Columns(7).ReadOnly = True
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' Index 8 is the IsDeleted flag. Only its visibility is set, because it is never
                ' shown.
                .Columns(8).Visible = False
            End With
        Catch ex As Exception
            ' Any exception, such as an index past the last column, is shown in a message box and
            ' swallowed, so the caller carries on with a partly styled grid.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Styles grdQuotation by position and needs at least four columns, with column 0 holding the
    ''' ID. This file never binds grdQuotation, so whatever binds it must run first. Unlike the
    ''' other routines here, it has no Try block, so an exception from a missing column reaches the
    ''' caller.
    ''' </summary>
    Private Sub wp_AddTableStylesQuotation()
        grdQuotation.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Regular, GraphicsUnit.Point)
        With grdQuotation
            .Columns(0).HeaderText = "QID"
            .Columns(0).ReadOnly = True
            .Columns(0).Resizable = DataGridViewTriState.True
            .Columns(0).Width = 180
            .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' The ID column is hidden after its width and alignment are set, so those settings
            ' only matter if it is made visible again.
            .Columns(0).Visible = False

            .Columns(1).HeaderText = "Quotation No"
            .Columns(1).ReadOnly = True
            .Columns(1).Resizable = DataGridViewTriState.True
            .Columns(1).Width = 180
            .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns(2).HeaderText = "Date"
            .Columns(2).ReadOnly = True
            .Columns(2).Resizable = DataGridViewTriState.True
            .Columns(2).Width = 250
            .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns(3).HeaderText = "Amount"
            .Columns(3).ReadOnly = True
            .Columns(3).Resizable = DataGridViewTriState.True
            .Columns(3).Width = 250
            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds all six working tables and binds each to its grid, working in a schema-then-bind
    ''' order for each table. Every call makes new DataTable instances, so rows held by the previous
    ''' tables are dropped from both the fields and the grids; rows must be loaded after this runs,
    ''' not before. A failure partway leaves the earlier tables bound and the later fields holding
    ''' whatever they held before.
    ''' </summary>
    Private Sub wp_TableFormat()
        Try
            ' Columns.Add() creates a column with a generated name and String type. The following
            ' lines rename it and then change its type, which DataTable allows only while the
            ' column holds no data, so types must be set before any row is added.
            wodt_FollowUpDetail = New DataTable
            wodt_FollowUpDetail.Columns.Add.ColumnName = "fupID"
            wodt_FollowUpDetail.Columns("fupID").DataType = Type.GetType("System.Int64")
            ' As primary key, fupID accepts no nulls or duplicates. With a default of 0, two rows
            ' added without an explicit fupID would both get 0, and the second would throw a
            ' ConstraintException, so new rows need distinct IDs.
            wodt_FollowUpDetail.PrimaryKey = New DataColumn() {wodt_FollowUpDetail.Columns("fupID")}
            wodt_FollowUpDetail.Columns("fupID").DefaultValue = 0
            wodt_FollowUpDetail.Columns.Add.ColumnName = "enqID"
            wodt_FollowUpDetail.Columns("enqID").DataType = Type.GetType("System.Int64")
            wodt_FollowUpDetail.Columns("enqID").DefaultValue = 0
            wodt_FollowUpDetail.Columns.Add.ColumnName = "empID"
            wodt_FollowUpDetail.Columns("empID").DataType = Type.GetType("System.Int64")
            wodt_FollowUpDetail.Columns("empID").DefaultValue = 0
            ' The date and time columns (fupDate, fupTime, fupNextDate, fupNextTime) have no
            ' default, so a new row holds DBNull there until they are set. Anything reading them
            ' must allow for that. Time is kept as a String, separate from its date.
            wodt_FollowUpDetail.Columns.Add.ColumnName = "fupDate"
            wodt_FollowUpDetail.Columns("fupDate").DataType = Type.GetType("System.DateTime")
            wodt_FollowUpDetail.Columns.Add.ColumnName = "fupTime"
            wodt_FollowUpDetail.Columns("fupTime").DataType = Type.GetType("System.String")
            wodt_FollowUpDetail.Columns.Add.ColumnName = "fupType_usrcID"
            wodt_FollowUpDetail.Columns("fupType_usrcID").DataType = Type.GetType("System.Int64")
            wodt_FollowUpDetail.Columns("fupType_usrcID").DefaultValue = 0
            wodt_FollowUpDetail.Columns.Add.ColumnName = "fupType_name"
            wodt_FollowUpDetail.Columns("fupType_name").DataType = Type.GetType("System.String")
            wodt_FollowUpDetail.Columns("fupType_name").DefaultValue = 0
            wodt_FollowUpDetail.Columns.Add.ColumnName = "fupRemarks"
            wodt_FollowUpDetail.Columns("fupRemarks").DataType = Type.GetType("System.String")
            wodt_FollowUpDetail.Columns("fupRemarks").DefaultValue = ""
            wodt_FollowUpDetail.Columns.Add.ColumnName = "fupNextDate"
            wodt_FollowUpDetail.Columns("fupNextDate").DataType = Type.GetType("System.DateTime")
            wodt_FollowUpDetail.Columns.Add.ColumnName = "fupNextTime"
            wodt_FollowUpDetail.Columns("fupNextTime").DataType = Type.GetType("System.String")
            ' A fresh row has the reminder flag off and enqRemindBefore_syscID at 0, while
            ' enqRemindOn stays DBNull until assigned.
            wodt_FollowUpDetail.Columns.Add.ColumnName = "enqIsReminderNeeded"
            wodt_FollowUpDetail.Columns("enqIsReminderNeeded").DataType = Type.GetType("System.Boolean")
            wodt_FollowUpDetail.Columns("enqIsReminderNeeded").DefaultValue = False

            wodt_FollowUpDetail.Columns.Add.ColumnName = "enqRemindBefore_syscID"
            wodt_FollowUpDetail.Columns("enqRemindBefore_syscID").DataType = Type.GetType("System.Int64")
            wodt_FollowUpDetail.Columns("enqRemindBefore_syscID").DefaultValue = 0
            wodt_FollowUpDetail.Columns.Add.ColumnName = "enqRemindOn"
            wodt_FollowUpDetail.Columns("enqRemindOn").DataType = Type.GetType("System.DateTime")
            wodt_FollowUpDetail.Columns.Add.ColumnName = "empName"
            wodt_FollowUpDetail.Columns("empName").DataType = Type.GetType("System.String")

            wodt_FollowUpDetail.Columns.Add.ColumnName = "fupNextRemarks"
            wodt_FollowUpDetail.Columns("fupNextRemarks").DataType = Type.GetType("System.String")
            wodt_FollowUpDetail.Columns("fupNextRemarks").DefaultValue = ""

            ' IsDeleted marks a row as removed without deleting it. Because wp_FillFollowUpDetail
            ' filters on this flag, setting it to True hides the row from grdFollowUp while the
            ' row and its fupID remain in the table.
            wodt_FollowUpDetail.Columns.Add.ColumnName = "IsDeleted"
            wodt_FollowUpDetail.Columns("IsDeleted").DataType = Type.GetType("System.Boolean")
            wodt_FollowUpDetail.Columns("IsDeleted").DefaultValue = False


            ' Binds grdFollowUp once the schema is complete; each later table follows the same
            ' build-then-bind pattern.
            Call wp_FillFollowUpDetail()

            wodt_FollowUpAttachment = New DataTable()

            wodt_FollowUpAttachment.Columns.Add.ColumnName = "eaID"
            wodt_FollowUpAttachment.Columns("eaID").DataType = Type.GetType("System.Int64")
            wodt_FollowUpAttachment.PrimaryKey = New DataColumn() {wodt_FollowUpAttachment.Columns("eaID")}
            wodt_FollowUpAttachment.Columns("eaID").DefaultValue = 0
            wodt_FollowUpAttachment.Columns.Add.ColumnName = "enqID"
            wodt_FollowUpAttachment.Columns("enqID").DataType = Type.GetType("System.Int64")
            wodt_FollowUpAttachment.Columns("enqID").DefaultValue = 0
            wodt_FollowUpAttachment.Columns.Add.ColumnName = "eaDate"
            wodt_FollowUpAttachment.Columns("eaDate").DataType = Type.GetType("System.DateTime")
            wodt_FollowUpAttachment.Columns.Add.ColumnName = "eaFileName"
            wodt_FollowUpAttachment.Columns("eaFileName").DataType = Type.GetType("System.String")
            wodt_FollowUpAttachment.Columns("eaFileName").DefaultValue = 0
            wodt_FollowUpAttachment.Columns.Add.ColumnName = "eaType_usrcID"
            wodt_FollowUpAttachment.Columns("eaType_usrcID").DataType = Type.GetType("System.Int64")
            wodt_FollowUpAttachment.Columns("eaType_usrcID").DefaultValue = 0
            ' This column name contains a space. Columns("Document Type") works as written, but
            ' any RowFilter, Select or Expression text that names it must write [Document Type].
            wodt_FollowUpAttachment.Columns.Add.ColumnName = "Document Type"
            wodt_FollowUpAttachment.Columns("Document Type").DataType = Type.GetType("System.String")
            wodt_FollowUpAttachment.Columns("Document Type").DefaultValue = ""
            wodt_FollowUpAttachment.Columns.Add.ColumnName = "eaRemarks"
            wodt_FollowUpAttachment.Columns("eaRemarks").DataType = Type.GetType("System.String")
            wodt_FollowUpAttachment.Columns("eaRemarks").DefaultValue = ""
            wodt_FollowUpAttachment.Columns.Add.ColumnName = "eaFileSize"
            wodt_FollowUpAttachment.Columns("eaFileSize").DataType = Type.GetType("System.Double")
            wodt_FollowUpAttachment.Columns("eaFileSize").DefaultValue = 0
            wodt_FollowUpAttachment.Columns.Add.ColumnName = "IsDeleted"
            wodt_FollowUpAttachment.Columns("IsDeleted").DataType = Type.GetType("System.Boolean")
            wodt_FollowUpAttachment.Columns("IsDeleted").DefaultValue = False

            Call wp_FillFollowUpAttachment()

            ' Unlike the other tables, the link table is keyed on a local counter, elStaticID,
            ' rather than on the stored ID.
            wodt_FollowupLink = New DataTable()
            wodt_FollowupLink.Columns.Add.ColumnName = "elStaticID"
            wodt_FollowupLink.Columns("elStaticID").DataType = Type.GetType("System.Int64")
            wodt_FollowupLink.PrimaryKey = New DataColumn() {wodt_FollowupLink.Columns("elStaticID")}
            ' AutoIncrement with seed 1 and the default step of 1 numbers new rows 1, 2, 3 and so
            ' on. Rows whose elID is still the default 0 therefore never collide on the key; elID
            ' is an ordinary column beside it.
            wodt_FollowupLink.Columns("elStaticID").AutoIncrement = True
            wodt_FollowupLink.Columns("elStaticID").AutoIncrementSeed = 1
            wodt_FollowupLink.Columns.Add.ColumnName = "elID"
            wodt_FollowupLink.Columns("elID").DataType = Type.GetType("System.Int64")
            wodt_FollowupLink.Columns("elID").DefaultValue = 0
            wodt_FollowupLink.Columns.Add.ColumnName = "enqID"
            wodt_FollowupLink.Columns("enqID").DataType = Type.GetType("System.Int64")
            wodt_FollowupLink.Columns("enqID").DefaultValue = 0
            wodt_FollowupLink.Columns.Add.ColumnName = "elDate"
            wodt_FollowupLink.Columns("elDate").DataType = Type.GetType("System.DateTime")
            wodt_FollowupLink.Columns.Add.ColumnName = "elFilePath"
            wodt_FollowupLink.Columns("elFilePath").DataType = Type.GetType("System.String")
            wodt_FollowupLink.Columns("elFilePath").DefaultValue = ""
            wodt_FollowupLink.Columns.Add.ColumnName = "elFileName"
            wodt_FollowupLink.Columns("elFileName").DataType = Type.GetType("System.String")
            wodt_FollowupLink.Columns("elFileName").DefaultValue = ""
            wodt_FollowupLink.Columns.Add.ColumnName = "elType_usrcID"
            wodt_FollowupLink.Columns("elType_usrcID").DataType = Type.GetType("System.Int64")
            wodt_FollowupLink.Columns("elType_usrcID").DefaultValue = 0
            wodt_FollowupLink.Columns.Add.ColumnName = "elRemarks"
            wodt_FollowupLink.Columns("elRemarks").DataType = Type.GetType("System.String")
            wodt_FollowupLink.Columns("elRemarks").DefaultValue = ""
            wodt_FollowupLink.Columns.Add.ColumnName = "IsDeleted"
            wodt_FollowupLink.Columns("IsDeleted").DataType = Type.GetType("System.Boolean")
            wodt_FollowupLink.Columns("IsDeleted").DefaultValue = False


            Call wp_FillFollowupLink()

            ' The FTP table matches the attachment table column for column, with ef in place of ea
            ' and a blank default for the file name. It is keyed on efID with a default of 0, so
            ' new rows need distinct IDs, as with fupID.
            wodt_FollowupFTP = New DataTable()

            wodt_FollowupFTP.Columns.Add.ColumnName = "efID"
            wodt_FollowupFTP.Columns("efID").DataType = Type.GetType("System.Int64")
            wodt_FollowupFTP.PrimaryKey = New DataColumn() {wodt_FollowupFTP.Columns("efID")}
            wodt_FollowupFTP.Columns("efID").DefaultValue = 0
            wodt_FollowupFTP.Columns.Add.ColumnName = "enqID"
            wodt_FollowupFTP.Columns("enqID").DataType = Type.GetType("System.Int64")
            wodt_FollowupFTP.Columns("enqID").DefaultValue = 0
            wodt_FollowupFTP.Columns.Add.ColumnName = "efDate"
            wodt_FollowupFTP.Columns("efDate").DataType = Type.GetType("System.DateTime")
            wodt_FollowupFTP.Columns.Add.ColumnName = "efFileName"
            wodt_FollowupFTP.Columns("efFileName").DataType = Type.GetType("System.String")
            wodt_FollowupFTP.Columns("efFileName").DefaultValue = ""
            wodt_FollowupFTP.Columns.Add.ColumnName = "efType_usrcID"
            wodt_FollowupFTP.Columns("efType_usrcID").DataType = Type.GetType("System.Int64")
            wodt_FollowupFTP.Columns("efType_usrcID").DefaultValue = 0
            wodt_FollowupFTP.Columns.Add.ColumnName = "Document Type"
            wodt_FollowupFTP.Columns("Document Type").DataType = Type.GetType("System.String")
            wodt_FollowupFTP.Columns("Document Type").DefaultValue = ""
            wodt_FollowupFTP.Columns.Add.ColumnName = "efRemarks"
            wodt_FollowupFTP.Columns("efRemarks").DataType = Type.GetType("System.String")
            wodt_FollowupFTP.Columns("efRemarks").DefaultValue = ""
            wodt_FollowupFTP.Columns.Add.ColumnName = "efFileSize"
            wodt_FollowupFTP.Columns("efFileSize").DataType = Type.GetType("System.Double")
            wodt_FollowupFTP.Columns("efFileSize").DefaultValue = 0
            wodt_FollowupFTP.Columns.Add.ColumnName = "IsDeleted"
            wodt_FollowupFTP.Columns("IsDeleted").DataType = Type.GetType("System.Boolean")
            wodt_FollowupFTP.Columns("IsDeleted").DefaultValue = False
            Call wp_FillFollowupFTP()

            ' The product table has no IsDeleted column, so wp_EnqProductDetail binds it without a
            ' filter and every row is shown.
            wodt_ProductDetail = New DataTable()

            wodt_ProductDetail.Columns.Add.ColumnName = "epID"
            wodt_ProductDetail.Columns("epID").DataType = Type.GetType("System.Int64")
            wodt_ProductDetail.PrimaryKey = New DataColumn() {wodt_ProductDetail.Columns("epID")}
            wodt_ProductDetail.Columns("epID").DefaultValue = 0
            wodt_ProductDetail.Columns.Add.ColumnName = "enqID"
            wodt_ProductDetail.Columns("enqID").DataType = Type.GetType("System.Int64")
            wodt_ProductDetail.Columns("enqID").DefaultValue = 0
            wodt_ProductDetail.Columns.Add.ColumnName = "ProdID"
            wodt_ProductDetail.Columns("ProdID").DataType = Type.GetType("System.Int64")
            wodt_ProductDetail.Columns("ProdID").DefaultValue = 0
            wodt_ProductDetail.Columns.Add.ColumnName = "bndID"
            wodt_ProductDetail.Columns("bndID").DataType = Type.GetType("System.Int64")
            wodt_ProductDetail.Columns("bndID").DefaultValue = 0
            wodt_ProductDetail.Columns.Add.ColumnName = "Product Name"
            wodt_ProductDetail.Columns("Product Name").DataType = Type.GetType("System.String")
            wodt_ProductDetail.Columns("Product Name").DefaultValue = ""
            wodt_ProductDetail.Columns.Add.ColumnName = "Brand"
            wodt_ProductDetail.Columns("Brand").DataType = Type.GetType("System.String")
            wodt_ProductDetail.Columns("Brand").DefaultValue = ""
            wodt_ProductDetail.Columns.Add.ColumnName = "Model"
            wodt_ProductDetail.Columns("Model").DataType = Type.GetType("System.String")
            wodt_ProductDetail.Columns("Model").DefaultValue = ""
            wodt_ProductDetail.Columns.Add.ColumnName = "Quantity"
            wodt_ProductDetail.Columns("Quantity").DataType = Type.GetType("System.Double")
            wodt_ProductDetail.Columns("Quantity").DefaultValue = 0
            wodt_ProductDetail.Columns.Add.ColumnName = "Rate"
            wodt_ProductDetail.Columns("Rate").DataType = Type.GetType("System.Double")
            wodt_ProductDetail.Columns("Rate").DefaultValue = 0
            ' Amount is a plain column with no Expression, so it is not computed from Quantity and
            ' Rate here. Unless it is written explicitly, it stays 0.
            wodt_ProductDetail.Columns.Add.ColumnName = "Amount"
            wodt_ProductDetail.Columns("Amount").DataType = Type.GetType("System.Double")
            wodt_ProductDetail.Columns("Amount").DefaultValue = 0
            wodt_ProductDetail.Columns.Add.ColumnName = "epDescription"
            wodt_ProductDetail.Columns("epDescription").DataType = Type.GetType("System.String")
            wodt_ProductDetail.Columns("epDescription").DefaultValue = ""
            Call wp_EnqProductDetail()


            ' The contact table is built last and bound directly rather than through a fill
            ' routine. Its column order is what wp_AddTableStylesToContacts relies on.
            wodt_ContactDetail = New DataTable()

            wodt_ContactDetail.Columns.Add.ColumnName = "lConID"
            wodt_ContactDetail.Columns("lConID").DataType = Type.GetType("System.Int64")
            wodt_ContactDetail.PrimaryKey = New DataColumn() {wodt_ContactDetail.Columns("lConID")}
            wodt_ContactDetail.Columns("lConID").DefaultValue = 0
            wodt_ContactDetail.Columns.Add.ColumnName = "enqID"
            wodt_ContactDetail.Columns("enqID").DataType = Type.GetType("System.Int64")
            wodt_ContactDetail.Columns("enqID").DefaultValue = 0
            wodt_ContactDetail.Columns.Add.ColumnName = "lConName"
            wodt_ContactDetail.Columns("lConName").DataType = Type.GetType("System.String")
            wodt_ContactDetail.Columns("lConName").DefaultValue = ""
            wodt_ContactDetail.Columns.Add.ColumnName = "lConDesignation"
            wodt_ContactDetail.Columns("lConDesignation").DataType = Type.GetType("System.String")
            wodt_ContactDetail.Columns("lConDesignation").DefaultValue = ""
            wodt_ContactDetail.Columns.Add.ColumnName = "lConMobile"
            wodt_ContactDetail.Columns("lConMobile").DataType = Type.GetType("System.String")
            wodt_ContactDetail.Columns("lConMobile").DefaultValue = ""
            wodt_ContactDetail.Columns.Add.ColumnName = "lConTelephone"
            wodt_ContactDetail.Columns("lConTelephone").DataType = Type.GetType("System.String")
            wodt_ContactDetail.Columns("lConTelephone").DefaultValue = ""
            wodt_ContactDetail.Columns.Add.ColumnName = "lConEmailID"
            wodt_ContactDetail.Columns("lConEmailID").DataType = Type.GetType("System.String")
            wodt_ContactDetail.Columns("lConEmailID").DefaultValue = ""
            wodt_ContactDetail.Columns.Add.ColumnName = "lConAddress"
            wodt_ContactDetail.Columns("lConAddress").DataType = Type.GetType("System.String")
            wodt_ContactDetail.Columns("lConAddress").DefaultValue = ""
            wodt_ContactDetail.Columns.Add.ColumnName = "IsDeleted"
            wodt_ContactDetail.Columns("IsDeleted").DataType = Type.GetType("System.Boolean")
            wodt_ContactDetail.Columns("IsDeleted").DefaultValue = False
            ' The filter is set on DefaultView, which is what a DataGridView shows when bound to a
            ' DataTable, so soft-deleted contacts drop out of grdContact without leaving the
            ' table.
            wodt_ContactDetail.DefaultView.RowFilter = "IsDeleted=false"
            grdContact.DataSource = wodt_ContactDetail
        Catch ex As Exception
            ' Any failure while building is reported and swallowed, so the form keeps running with
            ' whichever tables were finished.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Binds the product grid to wodt_ProductDetail with no filter. If the field is Nothing, the
    ''' grid is simply left empty.
    ''' </summary>
    Private Sub wp_EnqProductDetail()
        Try
            grdProductDetails.DataSource = wodt_ProductDetail
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Applies the soft-delete filter and binds grdFollowUp. If wodt_FollowUpDetail is Nothing,
    ''' reading DefaultView throws, and the message box reports it instead of binding.
    ''' </summary>
    Private Sub wp_FillFollowUpDetail()
        Try
            wodt_FollowUpDetail.DefaultView.RowFilter = "IsDeleted = False"
            grdFollowUp.DataSource = wodt_FollowUpDetail

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Same filter-then-bind pattern for attachments. Because IsDeleted defaults to False, newly
    ''' added attachment rows appear in grdAttachment at once.
    ''' </summary>
    Private Sub wp_FillFollowUpAttachment()
        Try

            wodt_FollowUpAttachment.DefaultView.RowFilter = "IsDeleted = False"
            grdAttachment.DataSource = wodt_FollowUpAttachment

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub


    ''' <summary>
    ''' FTP counterpart of the attachment binding: rows whose IsDeleted is True stay in
    ''' wodt_FollowupFTP but are filtered out of grdFTP.
    ''' </summary>
    Private Sub wp_FillFollowupFTP()
        Try
            wodt_FollowupFTP.DefaultView.RowFilter = "IsDeleted = False"
            grdFTP.DataSource = wodt_FollowupFTP
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_FillFollowupLink()
        Try
            ' The expression parser reads the literal FALSE without regard to case, so this filter
            ' behaves the same as the False and false used elsewhere in this file.
            wodt_FollowupLink.DefaultView.RowFilter = "IsDeleted =FALSE"
            grdFollowupLink.DataSource = wodt_FollowupLink
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region
End Class
