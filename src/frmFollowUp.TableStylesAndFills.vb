' Shapes the follow-up form's grids and builds the in-memory tables behind its follow-up,
' attachment, link and FTP lists. wp_TableFormat creates four DataTables column by column, each
' with an IsDeleted flag. Each table's wp_Fill method filters that flag through the table's
' DefaultView before binding it to its grid. The styling methods address grid columns by position,
' so their indices depend on the column order built in wp_TableFormat, or on whatever source feeds
' the enquiry, product and quotation grids, and they can only run once those grids are bound.
' lg_Edition decides which optional columns appear. Most errors end in a message box rather than
' being rethrown, but the product and quotation styling methods let exceptions reach their caller.
Partial Public Class frmFollowUp
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Configures headers, widths, alignment and visibility of five grids by column index, and
    ''' makes each labelled column read-only and MiddleLeft aligned. One Try covers all five grids.
    ''' If a grid has fewer columns than an index used here, the out-of-range error stops every grid
    ''' after it from being styled and only shows a message box.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Try
            ' The enquiry grid's headers are bold while the others use regular Tahoma 9 pt;
            ' grdFollowupLink's header font is not touched in this method, so it keeps its
            ' existing header style.
            grdEnquiry.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)
            grdAttachment.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Regular, GraphicsUnit.Point)
            grdFTP.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Regular, GraphicsUnit.Point)


            ' grdEnquiry needs at least sixteen columns, indices 0 to 15, and its source is not
            ' set in this method, so these indices must follow that source's column order.
            With grdEnquiry
                .Columns(0).HeaderText = "Followup Due Date" : .Columns(0).ReadOnly = True : .Columns(0).Resizable = DataGridViewTriState.True : .Columns(0).Width = 150 : .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                ' Example: with lg_Edition = 5 the grid shows Followup Details, Mobile No and
                ' Team, while with 1 it hides all three, since 1 fails both the 4/5/7 test and the
                ' edition-5 test below.
                If lg_Edition = 1 Then
                    .Columns(1).Visible = False

                Else
                    .Columns(1).HeaderText = "Followup Details" : .Columns(1).ReadOnly = True : .Columns(1).Resizable = DataGridViewTriState.True : .Columns(1).Width = 150 : .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                End If
                .Columns(2).HeaderText = "Name" : .Columns(2).ReadOnly = True : .Columns(2).Resizable = DataGridViewTriState.True : .Columns(2).Width = 230 : .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(3).HeaderText = "Contact Person" : .Columns(3).ReadOnly = True : .Columns(3).Resizable = DataGridViewTriState.True : .Columns(3).Width = 150 : .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                ' Mobile No is shown only for editions 4, 5 and 7; Or does not short-circuit here,
                ' which makes no difference because each operand is a plain comparison.
                If lg_Edition = 4 Or lg_Edition = 7 Or lg_Edition = 5 Then
                    .Columns(4).HeaderText = "Mobile No" : .Columns(4).ReadOnly = True : .Columns(4).Resizable = DataGridViewTriState.True : .Columns(4).Width = 160 : .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                Else
                    .Columns(4).Visible = False
                End If
                .Columns(5).HeaderText = "Telephone No" : .Columns(5).ReadOnly = True : .Columns(5).Resizable = DataGridViewTriState.True : .Columns(5).Width = 120 : .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(6).HeaderText = "Email" : .Columns(6).ReadOnly = True : .Columns(6).Resizable = DataGridViewTriState.True : .Columns(6).Width = 110 : .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(7).HeaderText = "Amount" : .Columns(7).ReadOnly = True : .Columns(7).Resizable = DataGridViewTriState.True : .Columns(7).Width = 100 : .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(8).HeaderText = "Lead No" : .Columns(8).ReadOnly = True : .Columns(8).Resizable = DataGridViewTriState.True : .Columns(8).Width = 80 : .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(9).HeaderText = "Lead Date" : .Columns(9).ReadOnly = True : .Columns(9).Resizable = DataGridViewTriState.True : .Columns(9).Width = 100 : .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                ' Columns 10, 11, 14 and 15 are always hidden but stay in the grid, so their cell
                ' values remain available through each row without being displayed.
                .Columns(10).Visible = False
                .Columns(11).Visible = False
                If lg_Edition = 5 Then
                    ' The Team column is the only labelled enquiry column whose Resizable setting
                    ' is left unchanged.
                    .Columns(12).HeaderText = "Team" : .Columns(12).Width = 120 : .Columns(12).ReadOnly = True : .Columns(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                Else
                    .Columns(12).Visible = False
                End If
                ' Assigned To is always shown for enquiries, unlike the follow-up grid below,
                ' where its column stays hidden.
                .Columns(13).HeaderText = "Assigned To" : .Columns(13).ReadOnly = True : .Columns(13).Resizable = DataGridViewTriState.True : .Columns(13).Width = 120 : .Columns(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(14).Visible = False
                .Columns(15).Visible = False

            End With

            grdFollowUp.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Regular, GraphicsUnit.Point)
            ' Indices follow dt_FollowUpDetail's column order from wp_TableFormat: 0 fupID, 1
            ' enqID, 2 empID, 3 fupDate, 4 fupTime, 5 fupType_usrcID, 6 fupType_name, 7
            ' fupRemarks, 8 to 10 the next-date fields, 11 to 13 the reminder fields, 14 empName
            ' and 15 IsDeleted. Adding or reordering a column there shifts every index below.
            With grdFollowUp
                ' The three id columns are hidden, so the keys stay in each bound row without
                ' being shown.
                .Columns(0).Visible = False : .Columns(1).Visible = False : .Columns(2).Visible = False
                .Columns(3).HeaderText = "Date" : .Columns(3).ReadOnly = True : .Columns(3).Resizable = DataGridViewTriState.True : .Columns(3).Width = 100 : .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                ' Example: edition 3 hides Time but still shows Type, while edition 1 hides both,
                ' leaving Date and Notes as the only visible follow-up columns.
                Select Case lg_Edition
                    Case 1, 3 : .Columns(4).Visible = False
                    Case Else
                        .Columns(4).HeaderText = "Time" : .Columns(4).ReadOnly = True : .Columns(4).Resizable = DataGridViewTriState.True : .Columns(4).Width = 100 : .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                End Select
                ' Column 5 holds the follow-up type's id; the readable type name is shown from
                ' column 6 instead.
                .Columns(5).Visible = False
                If lg_Edition = 1 Then
                    .Columns(6).Visible = False
                Else
                    .Columns(6).HeaderText = "Type" : .Columns(6).ReadOnly = True : .Columns(6).Resizable = DataGridViewTriState.True : .Columns(6).Width = 100 : .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                End If
                .Columns(7).HeaderText = "Notes" : .Columns(7).ReadOnly = True : .Columns(7).Resizable = DataGridViewTriState.True : .Columns(7).Width = 200 : .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                ' Next Date, Next Time, Next Notes and Assigned To are fully labelled and sized
                ' yet hidden, so showing any of them later only needs its Visible flag set to
                ' True.
                .Columns(8).HeaderText = "Next Date" : .Columns(8).ReadOnly = True : .Columns(8).Resizable = DataGridViewTriState.True : .Columns(8).Width = 130 : .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft : .Columns(8).Visible = False
                .Columns(9).HeaderText = "Next Time" : .Columns(9).ReadOnly = True : .Columns(9).Resizable = DataGridViewTriState.True : .Columns(9).Width = 130 : .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft : .Columns(9).Visible = False
                .Columns(10).HeaderText = "Next Notes" : .Columns(10).ReadOnly = True : .Columns(10).Resizable = DataGridViewTriState.False : .Columns(10).Width = 150 : .Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft : .Columns(10).Visible = False
                .Columns(11).Visible = False : .Columns(12).Visible = False : .Columns(13).Visible = False
                .Columns(14).HeaderText = "Assigned To" : .Columns(14).ReadOnly = True : .Columns(14).Resizable = DataGridViewTriState.False : .Columns(14).Width = 120 : .Columns(14).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft : .Columns(14).Visible = False
                .Columns(15).Visible = False
            End With

            ' Column order matches dt_FollowUpAttachment: 0 AttStaticID, 1 eaID, 2 enqID, 3
            ' eaDate, 4 eaFileName, 5 eaType_usrcID, 6 eaRemarks, 7 IsDeleted; only the date, file
            ' name and notes are shown.
            With grdAttachment
                .Columns(0).Visible = False : .Columns(1).Visible = False : .Columns(2).Visible = False
                .Columns(3).HeaderText = "Date" : .Columns(3).ReadOnly = True : .Columns(3).Resizable = DataGridViewTriState.True : .Columns(3).Width = 90 : .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(4).HeaderText = "File Name" : .Columns(4).ReadOnly = True : .Columns(4).Resizable = DataGridViewTriState.True : .Columns(4).Width = 300 : .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(5).Visible = False
                .Columns(6).HeaderText = "Notes" : .Columns(6).ReadOnly = True : .Columns(6).Resizable = DataGridViewTriState.True : .Columns(6).Width = 180 : .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(7).Visible = False
            End With

            ' Matches dt_FollowupLink, which has one more column than the attachment table
            ' (elFilePath at 4), so the file name moves to 5, remarks to 7 and IsDeleted to 8.
            With grdFollowupLink
                .Columns(0).Visible = False : .Columns(1).Visible = False : .Columns(2).Visible = False
                .Columns(3).HeaderText = "Date" : .Columns(3).ReadOnly = True : .Columns(3).Resizable = DataGridViewTriState.True : .Columns(3).Width = 90 : .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(4).HeaderText = "File Path" : .Columns(4).ReadOnly = True : .Columns(4).Resizable = DataGridViewTriState.True : .Columns(4).Width = 220 : .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(5).HeaderText = "File Name" : .Columns(5).ReadOnly = True : .Columns(5).Resizable = DataGridViewTriState.True : .Columns(5).Width = 180 : .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(6).Visible = False
                .Columns(7).HeaderText = "Remarks" : .Columns(7).ReadOnly = True : .Columns(7).Resizable = DataGridViewTriState.True : .Columns(7).Width = 170 : .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(8).Visible = False
            End With

            ' Same layout as the attachment grid, matching dt_FollowupFTP's columns, written one
            ' property per line.
            With grdFTP
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).HeaderText = "Date"
                .Columns(3).ReadOnly = True
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).Width = 90
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(4).HeaderText = "File Name"
                .Columns(4).ReadOnly = True
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).Width = 300
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(5).Visible = False
                .Columns(6).HeaderText = "Notes"
                .Columns(6).ReadOnly = True
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).Width = 180
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(7).Visible = False
            End With
        Catch ex As Exception
            ' Shows the error and returns, so any grid after the failing one stays unstyled and
            ' the caller is not told.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Styles the four product columns. There is no Try here, so an index error, for example from a
    ''' grid with fewer than four columns, propagates to the caller. Quantity, Rate and Amount are
    ''' right-aligned so numbers line up by their last digit.
    ''' </summary>
    Private Sub wp_AddTableStylesToProduct()
        grdProductDetails.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Regular, GraphicsUnit.Point)
        With grdProductDetails
            .Columns(0).HeaderText = "Product Name" : .Columns(0).ReadOnly = True : .Columns(0).Resizable = DataGridViewTriState.True : .Columns(0).Width = 120 : .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(1).HeaderText = "Quantity" : .Columns(1).ReadOnly = True : .Columns(1).Resizable = DataGridViewTriState.True : .Columns(1).Width = 90 : .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(2).HeaderText = "Rate" : .Columns(2).ReadOnly = True : .Columns(2).Resizable = DataGridViewTriState.True : .Columns(2).Width = 90 : .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(3).HeaderText = "Amount" : .Columns(3).ReadOnly = True : .Columns(3).Resizable = DataGridViewTriState.True : .Columns(3).Width = 100 : .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
    End Sub

    ''' <summary>
    ''' Styles three quotation columns, all right-aligned, including the number and the date; like
    ''' the product method it has no error handler, so exceptions reach the caller.
    ''' </summary>
    Private Sub wp_AddTableStylesQuotation()
        grdQuotation.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Regular, GraphicsUnit.Point)
        With grdQuotation
            .Columns(0).HeaderText = "Quotation No" : .Columns(0).ReadOnly = True : .Columns(0).Resizable = DataGridViewTriState.True : .Columns(0).Width = 150 : .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(1).HeaderText = "Date" : .Columns(1).ReadOnly = True : .Columns(1).Resizable = DataGridViewTriState.True : .Columns(1).Width = 120 : .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(2).HeaderText = "Amount" : .Columns(2).ReadOnly = True : .Columns(2).Resizable = DataGridViewTriState.True : .Columns(2).Width = 120 : .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
    End Sub

    ''' <summary>
    ''' Builds the four in-memory tables from scratch and binds each to its grid right after its
    ''' columns are defined. Calling it again replaces the tables, dropping any rows they held, and
    ''' rebinds the grids. The column styling in wp_AddTableStyles relies on the column order set
    ''' here, so it has to run after this method.
    ''' </summary>
    Private Sub wp_TableFormat()
        Try
            dt_FollowUpDetail = New DataTable
            ' Columns.Add() creates a string column with a default name, which is then renamed and
            ' retyped; changing DataType is allowed only while the table holds no rows, which is
            ' the case for a new table.
            dt_FollowUpDetail.Columns().Add().ColumnName = "fupID" : dt_FollowUpDetail.Columns("fupID").DataType = System.Type.GetType("System.Int64")
            ' fupID is the primary key with a default of 0, so two rows that both leave fupID at 0
            ' raise a constraint error; each new row needs its own fupID before it is added.
            dt_FollowUpDetail.PrimaryKey = New DataColumn() {dt_FollowUpDetail.Columns("fupID")} : dt_FollowUpDetail.Columns("fupID").DefaultValue = 0
            dt_FollowUpDetail.Columns().Add().ColumnName = "enqID" : dt_FollowUpDetail.Columns("enqID").DataType = System.Type.GetType("System.Int64") : dt_FollowUpDetail.Columns("enqID").DefaultValue = 0
            dt_FollowUpDetail.Columns().Add().ColumnName = "empID" : dt_FollowUpDetail.Columns("empID").DataType = System.Type.GetType("System.Int64") : dt_FollowUpDetail.Columns("empID").DefaultValue = 0
            ' Date columns have no default and stay DBNull until set, so code reading fupDate,
            ' fupNextDate or enqRemindOn must allow for a null value.
            dt_FollowUpDetail.Columns().Add().ColumnName = "fupDate" : dt_FollowUpDetail.Columns("fupDate").DataType = System.Type.GetType("System.DateTime")
            ' Times are kept as text rather than DateTime, so the table itself does not check
            ' their format.
            dt_FollowUpDetail.Columns().Add().ColumnName = "fupTime" : dt_FollowUpDetail.Columns("fupTime").DataType = System.Type.GetType("System.String")
            dt_FollowUpDetail.Columns().Add().ColumnName = "fupType_usrcID" : dt_FollowUpDetail.Columns("fupType_usrcID").DataType = System.Type.GetType("System.Int64") : dt_FollowUpDetail.Columns("fupType_usrcID").DefaultValue = 0
            dt_FollowUpDetail.Columns().Add().ColumnName = "fupType_name" : dt_FollowUpDetail.Columns("fupType_name").DataType = System.Type.GetType("System.String") : dt_FollowUpDetail.Columns("fupType_name").DefaultValue = 0
            dt_FollowUpDetail.Columns().Add().ColumnName = "fupRemarks" : dt_FollowUpDetail.Columns("fupRemarks").DataType = System.Type.GetType("System.String") : dt_FollowUpDetail.Columns("fupRemarks").DefaultValue = ""
            dt_FollowUpDetail.Columns().Add().ColumnName = "fupNextDate" : dt_FollowUpDetail.Columns("fupNextDate").DataType = System.Type.GetType("System.DateTime")
            dt_FollowUpDetail.Columns().Add().ColumnName = "fupNextTime" : dt_FollowUpDetail.Columns("fupNextTime").DataType = System.Type.GetType("System.String")
            dt_FollowUpDetail.Columns().Add().ColumnName = "fupNextRemarks" : dt_FollowUpDetail.Columns("fupNextRemarks").DataType = System.Type.GetType("System.String") : dt_FollowUpDetail.Columns("fupNextRemarks").DefaultValue = ""
            ' The three reminder fields are held per follow-up row but are hidden in grdFollowUp
            ' at indices 11 to 13.
            dt_FollowUpDetail.Columns().Add().ColumnName = "enqIsReminderNeeded" : dt_FollowUpDetail.Columns("enqIsReminderNeeded").DataType = System.Type.GetType("System.Boolean") : dt_FollowUpDetail.Columns("enqIsReminderNeeded").DefaultValue = False
            dt_FollowUpDetail.Columns().Add().ColumnName = "enqRemindBefore_syscID" : dt_FollowUpDetail.Columns("enqRemindBefore_syscID").DataType = System.Type.GetType("System.Int64") : dt_FollowUpDetail.Columns("enqRemindBefore_syscID").DefaultValue = 0
            dt_FollowUpDetail.Columns().Add().ColumnName = "enqRemindOn" : dt_FollowUpDetail.Columns("enqRemindOn").DataType = System.Type.GetType("System.DateTime")
            dt_FollowUpDetail.Columns().Add().ColumnName = "empName" : dt_FollowUpDetail.Columns("empName").DataType = System.Type.GetType("System.String")
            ' A row whose IsDeleted is True stays in the table but is hidden from its grid by the
            ' row filter that each Fill method sets.
            dt_FollowUpDetail.Columns().Add().ColumnName = "IsDeleted" : dt_FollowUpDetail.Columns("IsDeleted").DataType = System.Type.GetType("System.Boolean") : dt_FollowUpDetail.Columns("IsDeleted").DefaultValue = False
            ' Binding happens straight after the schema is built, so grdFollowUp's columns take
            ' exactly this order.
            Call wp_FillFollowUpDetail()

            dt_FollowUpAttachment = New DataTable
            ' AttStaticID is an auto-increment primary key seeded at 1 with the default step of 1,
            ' so added rows get 1, 2, 3 and so on. Each row has a unique key even while eaID is
            ' still 0.
            dt_FollowUpAttachment.Columns().Add().ColumnName = "AttStaticID" : dt_FollowUpAttachment.Columns("AttStaticID").DataType = System.Type.GetType("System.Int64") : dt_FollowUpAttachment.PrimaryKey = New DataColumn() {dt_FollowUpAttachment.Columns("AttStaticID")}
            dt_FollowUpAttachment.Columns("AttStaticID").AutoIncrement = True : dt_FollowUpAttachment.Columns("AttStaticID").AutoIncrementSeed = 1

            ' eaID defaults to 0 and is not a key, so many rows can share 0 here without a
            ' constraint error, unlike fupID above.
            dt_FollowUpAttachment.Columns().Add().ColumnName = "eaID" : dt_FollowUpAttachment.Columns("eaID").DataType = System.Type.GetType("System.Int64") : dt_FollowUpAttachment.Columns("eaID").DefaultValue = 0
            dt_FollowUpAttachment.Columns().Add().ColumnName = "enqID" : dt_FollowUpAttachment.Columns("enqID").DataType = System.Type.GetType("System.Int64") : dt_FollowUpAttachment.Columns("enqID").DefaultValue = 0
            dt_FollowUpAttachment.Columns().Add().ColumnName = "eaDate" : dt_FollowUpAttachment.Columns("eaDate").DataType = System.Type.GetType("System.DateTime")
            dt_FollowUpAttachment.Columns().Add().ColumnName = "eaFileName" : dt_FollowUpAttachment.Columns("eaFileName").DataType = System.Type.GetType("System.String") : dt_FollowUpAttachment.Columns("eaFileName").DefaultValue = 0
            dt_FollowUpAttachment.Columns().Add().ColumnName = "eaType_usrcID" : dt_FollowUpAttachment.Columns("eaType_usrcID").DataType = System.Type.GetType("System.Int64") : dt_FollowUpAttachment.Columns("eaType_usrcID").DefaultValue = 0
            dt_FollowUpAttachment.Columns().Add().ColumnName = "eaRemarks" : dt_FollowUpAttachment.Columns("eaRemarks").DataType = System.Type.GetType("System.String") : dt_FollowUpAttachment.Columns("eaRemarks").DefaultValue = ""

            dt_FollowUpAttachment.Columns().Add().ColumnName = "IsDeleted" : dt_FollowUpAttachment.Columns("IsDeleted").DataType = System.Type.GetType("System.Boolean") : dt_FollowUpAttachment.Columns("IsDeleted").DefaultValue = False
            Call wp_FillFollowUpAttachment()

            dt_FollowupLink = New DataTable
            ' Same pattern as attachments: elStaticID is the auto-increment primary key starting
            ' at 1, and elID is a separate column defaulting to 0.
            dt_FollowupLink.Columns().Add().ColumnName = "elStaticID" : dt_FollowupLink.Columns("elStaticID").DataType = System.Type.GetType("System.Int64") : dt_FollowupLink.PrimaryKey = New DataColumn() {dt_FollowupLink.Columns("elStaticID")}
            dt_FollowupLink.Columns("elStaticID").AutoIncrement = True : dt_FollowupLink.Columns("elStaticID").AutoIncrementSeed = 1

            dt_FollowupLink.Columns().Add().ColumnName = "elID" : dt_FollowupLink.Columns("elID").DataType = System.Type.GetType("System.Int64") : dt_FollowupLink.Columns("elID").DefaultValue = 0
            dt_FollowupLink.Columns().Add().ColumnName = "enqID" : dt_FollowupLink.Columns("enqID").DataType = System.Type.GetType("System.Int64") : dt_FollowupLink.Columns("enqID").DefaultValue = 0
            dt_FollowupLink.Columns().Add().ColumnName = "elDate" : dt_FollowupLink.Columns("elDate").DataType = System.Type.GetType("System.DateTime")
            ' File path and file name are kept in separate columns, each defaulting to an empty
            ' string.
            dt_FollowupLink.Columns().Add().ColumnName = "elFilePath" : dt_FollowupLink.Columns("elFilePath").DataType = System.Type.GetType("System.String") : dt_FollowupLink.Columns("elFilePath").DefaultValue = ""
            dt_FollowupLink.Columns().Add().ColumnName = "elFileName" : dt_FollowupLink.Columns("elFileName").DataType = System.Type.GetType("System.String") : dt_FollowupLink.Columns("elFileName").DefaultValue = ""
            dt_FollowupLink.Columns().Add().ColumnName = "elType_usrcID" : dt_FollowupLink.Columns("elType_usrcID").DataType = System.Type.GetType("System.Int64") : dt_FollowupLink.Columns("elType_usrcID").DefaultValue = 0
            dt_FollowupLink.Columns().Add().ColumnName = "elRemarks" : dt_FollowupLink.Columns("elRemarks").DataType = System.Type.GetType("System.String") : dt_FollowupLink.Columns("elRemarks").DefaultValue = ""

            dt_FollowupLink.Columns().Add().ColumnName = "IsDeleted" : dt_FollowupLink.Columns("IsDeleted").DataType = System.Type.GetType("System.Boolean") : dt_FollowupLink.Columns("IsDeleted").DefaultValue = False
            Call wp_FillFollowupLink()

            dt_FollowupFTP = New DataTable
            ' The FTP table follows the attachment table's layout: an auto-increment efStaticID
            ' key from 1, then the id, enquiry id, date, file name, type id, remarks and
            ' IsDeleted.
            dt_FollowupFTP.Columns().Add().ColumnName = "efStaticID" : dt_FollowupFTP.Columns("efStaticID").DataType = System.Type.GetType("System.Int64") : dt_FollowupFTP.PrimaryKey = New DataColumn() {dt_FollowupFTP.Columns("efStaticID")}
            dt_FollowupFTP.Columns("efStaticID").AutoIncrement = True : dt_FollowupFTP.Columns("efStaticID").AutoIncrementSeed = 1
            dt_FollowupFTP.Columns().Add().ColumnName = "efID" : dt_FollowupFTP.Columns("efID").DataType = System.Type.GetType("System.Int64") : dt_FollowupFTP.Columns("efID").DefaultValue = 0
            dt_FollowupFTP.Columns().Add().ColumnName = "enqID" : dt_FollowupFTP.Columns("enqID").DataType = System.Type.GetType("System.Int64") : dt_FollowupFTP.Columns("enqID").DefaultValue = 0
            dt_FollowupFTP.Columns().Add().ColumnName = "efDate" : dt_FollowupFTP.Columns("efDate").DataType = System.Type.GetType("System.DateTime")
            dt_FollowupFTP.Columns().Add().ColumnName = "efFileName" : dt_FollowupFTP.Columns("efFileName").DataType = System.Type.GetType("System.String") : dt_FollowupFTP.Columns("efFileName").DefaultValue = ""
            dt_FollowupFTP.Columns().Add().ColumnName = "efType_usrcID" : dt_FollowupFTP.Columns("efType_usrcID").DataType = System.Type.GetType("System.Int64") : dt_FollowupFTP.Columns("efType_usrcID").DefaultValue = 0
            dt_FollowupFTP.Columns().Add().ColumnName = "efRemarks" : dt_FollowupFTP.Columns("efRemarks").DataType = System.Type.GetType("System.String") : dt_FollowupFTP.Columns("efRemarks").DefaultValue = ""
            dt_FollowupFTP.Columns().Add().ColumnName = "IsDeleted" : dt_FollowupFTP.Columns("IsDeleted").DataType = System.Type.GetType("System.Boolean") : dt_FollowupFTP.Columns("IsDeleted").DefaultValue = False
            Call wp_FillFollowupFTP()

        Catch ex As Exception
            ' A failure here stops the tables after the failing one from being rebuilt and bound,
            ' so they keep whatever they held before.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' A grid bound to a DataTable shows its DefaultView, so the filter set first hides every row
    ''' whose IsDeleted is True. A row flagged later drops out of the grid once the change is
    ''' committed, while it stays in the table.
    ''' </summary>
    Private Sub wp_FillFollowUpDetail()
        Try
            dt_FollowUpDetail.DefaultView.RowFilter = "IsDeleted = False"
            Me.grdFollowUp.DataSource = dt_FollowUpDetail
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Same filter-then-bind step for the attachment table, which must already exist, or the error
    ''' ends in the message box.
    ''' </summary>
    Private Sub wp_FillFollowUpAttachment()
        Try
            dt_FollowUpAttachment.DefaultView.RowFilter = "IsDeleted = False"
            Me.grdAttachment.DataSource = dt_FollowUpAttachment
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Same filter-then-bind step for the FTP table and grdFTP.
    ''' </summary>
    Private Sub wp_FillFollowupFTP()
        Try
            dt_FollowupFTP.DefaultView.RowFilter = "IsDeleted = False"
            Me.grdFTP.DataSource = dt_FollowupFTP

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Same filter-then-bind step for the link table and grdFollowupLink.
    ''' </summary>
    Private Sub wp_FillFollowupLink()
        Try
            dt_FollowupLink.DefaultView.RowFilter = "IsDeleted =FALSE"
            Me.grdFollowupLink.DataSource = dt_FollowupLink

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

End Class
