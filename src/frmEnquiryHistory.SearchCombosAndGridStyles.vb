' Fills the form's search drop-downs and sets up its two grids. The first combo, cboSearchCombo,
' lists the fields that can be searched on, trimmed by lg_Edition. The second, cboSearchValue, is
' refilled from the database by whichever wp_FillSearch_* method is called, so it shows one list
' at a time and each call replaces the last. The two grid methods set headers, widths and
' visibility by column position, so the grids must already have their columns. wp_CP_Settings
' copies the attachment switches into form fields. Every method catches its own errors and shows
' the message in a box instead of passing them on.
#Region "Imports"

Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Drawing
Imports System.ComponentModel
Imports System.Windows.Forms
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

#End Region

Partial Public Class frmEnquiryHistory
    Inherits System.Windows.Forms.Form

#Region "Declaration"

#End Region

#Region "Procedure : wp_FillSearch_Combo"

    ''' <summary>
    ''' Builds the list of searchable fields in memory rather than reading it from the database.
    ''' Each ID stays paired with its label, so later code can act on the ID whatever position the
    ''' row ends up in after sorting or removal.
    ''' </summary>
    Private Sub wp_FillSearch_Combo()
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim dt As New DataTable
            Dim dr As DataRow

            ' Columns.Add() with no type creates String columns, so the IDs are held as text such
            ' as "4", not as integers.
            dt.Columns.Add().ColumnName = "ID"
            dt.Columns.Add().ColumnName = "SearchByCombo"

            dr = dt.NewRow() : dr("ID") = 0 : dr("SearchByCombo") = "(none)" : dt.Rows.Add(dr) : dr = Nothing
            dr = dt.NewRow() : dr("ID") = 1 : dr("SearchByCombo") = "Customer" : dt.Rows.Add(dr) : dr = Nothing
            dr = dt.NewRow() : dr("ID") = 2 : dr("SearchByCombo") = "Customer Type" : dt.Rows.Add(dr) : dr = Nothing
            dr = dt.NewRow() : dr("ID") = 3 : dr("SearchByCombo") = "Region" : dt.Rows.Add(dr) : dr = Nothing

            dr = dt.NewRow() : dr("ID") = 4 : dr("SearchByCombo") = "Lead Type" : dt.Rows.Add(dr) : dr = Nothing
            dr = dt.NewRow() : dr("ID") = 5 : dr("SearchByCombo") = "Source" : dt.Rows.Add(dr) : dr = Nothing
            dr = dt.NewRow() : dr("ID") = 6 : dr("SearchByCombo") = "Priority" : dt.Rows.Add(dr) : dr = Nothing
            dr = dt.NewRow() : dr("ID") = 7 : dr("SearchByCombo") = "Stage" : dt.Rows.Add(dr) : dr = Nothing
            dr = dt.NewRow() : dr("ID") = 8 : dr("SearchByCombo") = "Closure" : dt.Rows.Add(dr) : dr = Nothing

            ' ToTable copies the rows in the view's sort order into a new table, so the combo
            ' shows them alphabetically rather than in ID order.
            dt.DefaultView.Sort = "SearchByCombo ASC"
            dt = dt.DefaultView.ToTable

            ' Editions 2 and 3 pass 4 and 8, which are the IDs of Lead Type and Closure, to the
            ' removal helper. Editions 4 and 7 pass only 4. Any other edition has no Case here, so
            ' the table is left as built.
            Select Case lg_Edition
                Case 2
                    BasCommon.gp_RemoveRow_SearchCombo(dt, 4)
                    BasCommon.gp_RemoveRow_SearchCombo(dt, 8)
                Case 3
                    BasCommon.gp_RemoveRow_SearchCombo(dt, 4)
                    BasCommon.gp_RemoveRow_SearchCombo(dt, 8)
                Case 4
                    BasCommon.gp_RemoveRow_SearchCombo(dt, 4)
                Case 7

                    BasCommon.gp_RemoveRow_SearchCombo(dt, 4)

            End Select

            cboSearchCombo.DataSource = dt
            cboSearchCombo.ValueMember = "ID"
            cboSearchCombo.DisplayMember = "SearchByCombo"
            ' Leaves the combo with no selection, so nothing is chosen until the user picks an
            ' entry.
            cboSearchCombo.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        ' This runs after a caught error as well, because the Catch handles the exception without
        ' rethrowing it, so the wait cursor is always cleared.
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region "Procedure : wp_FillSearch_CustomerName"

    ''' <summary>
    ''' Lists only active customers, sorted by name, with cusID as the value behind each name.
    ''' </summary>
    Private Sub wp_FillSearch_CustomerName()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_SQL As String
            ' BooleanValue(True) supplies the true literal in the form the SQL text expects,
            ' instead of a value hard-coded here.
            ls_SQL = "SELECT cusID,cusName FROM Customer WHERE cusIsActive=" & ClsValueParser.BooleanValue(True) & " ORDER BY cusName"

            ' DataSource is set before ValueMember and DisplayMember, so the member names are
            ' matched against the columns the query returned.
            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboSearchValue.ValueMember = "cusID"
            cboSearchValue.DisplayMember = "cusName"
            cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region "Procedure : wp_FillSearch_CustomerType"

    ''' <summary>
    ''' Same pattern as the customer list, but it reads from the shared usrChild table instead, so
    ''' only the list number and nothing else changes.
    ''' </summary>
    Private Sub wp_FillSearch_CustomerType()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_SQL As String
            ' usrChild holds several lookup lists told apart by usrpID. This method reads list 1,
            ' and the sibling methods read lists 8, 10, 2, 11 and 12.
            ls_SQL = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & 1 & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & "  ORDER BY usrcName"

            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.DisplayMember = "usrcName"
            cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region "Procedure : wp_FillSearch_Region"

    ''' <summary>
    ''' Region list: usrChild list 8, active rows only, sorted by name.
    ''' </summary>
    Private Sub wp_FillSearch_Region()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_SQL As String
            ls_SQL = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & 8 & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & "  ORDER BY usrcName"

            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.DisplayMember = "usrcName"
            cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region "Procedure : wp_FillSearch_LeadType"

    ''' <summary>
    ''' Lead Type list: usrChild list 10. The Lead Type entry can be removed from the search combo
    ''' for some editions, in which case this list is never asked for from there.
    ''' </summary>
    Private Sub wp_FillSearch_LeadType()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_SQL As String
            ls_SQL = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & 10 & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & "  ORDER BY usrcName"

            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.DisplayMember = "usrcName"
            cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region "Procedure : wp_FillSearch_Source"

    ''' <summary>
    ''' Source list: usrChild list 2, active rows only, sorted by name.
    ''' </summary>
    Private Sub wp_FillSearch_Source()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_SQL As String
            ls_SQL = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & 2 & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & "  ORDER BY usrcName"

            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.DisplayMember = "usrcName"
            cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region "Procedure : wp_FillSearch_Priority"

    ''' <summary>
    ''' Priority list: usrChild list 11, active rows only, sorted by name.
    ''' </summary>
    Private Sub wp_FillSearch_Priority()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_SQL As String
            ls_SQL = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & 11 & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & "  ORDER BY usrcName"

            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.DisplayMember = "usrcName"
            cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region "Procedure : wp_FillSearch_LeadStage"

    ''' <summary>
    ''' Stage list: usrChild list 12, active rows only, sorted by name.
    ''' </summary>
    Private Sub wp_FillSearch_LeadStage()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_SQL As String
            ls_SQL = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & 12 & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & "  ORDER BY usrcName"

            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.DisplayMember = "usrcName"
            cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region "Procedure : wp_FillSearch_Closure"

    ''' <summary>
    ''' Reads the active entries of sysChild list 1 and adds a synthetic entry with ID 0 labelled "-
    ''' OPEN -", so a search can target records that have no closure yet.
    ''' </summary>
    Private Sub wp_FillSearch_Closure()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_SQL As String = "SELECT syscID,syscName FROM sysChild WHERE syspID= " & 1 & " AND syscIsActive = " & ClsValueParser.BooleanValue(True)
            ls_SQL += " UNION "
            ' The extra SELECT produces the same constant row once for each row in sysChild, and
            ' UNION removes the duplicates, leaving one row. If sysChild were empty, no "- OPEN -"
            ' row would appear.
            ls_SQL += "SELECT 0 AS syscID, '- OPEN -' AS syscName FROM sysChild  "
            ' The ORDER BY applies to the combined result, so the synthetic row is sorted in among
            ' the real names.
            ls_SQL += "  ORDER BY syscName"
            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboSearchValue.ValueMember = "syscID"
            cboSearchValue.DisplayMember = "syscName"
            cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


#End Region

#Region "Procedure : wp_FillSearch_AssignedTo"

    ''' <summary>
    ''' Lists active employees by name, with empID as the value behind each name.
    ''' </summary>
    Private Sub wp_FillSearch_AssignedTo()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_SQL As String
            ls_SQL = "SELECT empID,empName from Employee WHERE empIsActive =" & ClsValueParser.BooleanValue(True)
            ls_SQL += " ORDER BY Employee.empName "

            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboSearchValue.ValueMember = "empID"
            cboSearchValue.DisplayMember = "empName"
            cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region "Procedure : wp_AddTableStyleAttachmentS"

    ''' <summary>
    ''' Styles grdFTP by column position, so the grid must have at least four columns before this is
    ''' called. A missing column raises an error that is shown in a message box, and any later
    ''' columns are left unstyled.
    ''' </summary>
    Private Sub wp_AddTableStyleAttachmentS()
        Me.Cursor = Cursors.WaitCursor
        Try
            'Adding Table Style and Grid Column
            grdFTP.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)
            With grdFTP

                .Columns(0).HeaderText = "Date" : .Columns(0).Width = 90 : .Columns(0).ReadOnly = True
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(1).HeaderText = "File Name" : .Columns(1).Width = 300 : .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' Document Type is shown only for edition 5. Otherwise it is hidden, so the
                ' visible widths total 90 + 300 + 670 = 1060 instead of 1310.
                Select Case lg_Edition
                    Case 5

                        .Columns(2).HeaderText = "Document Type" : .Columns(2).Width = 250 : .Columns(2).ReadOnly = True
                        .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                    Case Else
                        .Columns(2).Visible = False
                End Select

                .Columns(3).HeaderText = "Notes" : .Columns(3).Width = 670 : .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


#End Region

#Region "Procedure : wp_AddTableStyles"

    ''' <summary>
    ''' Styles grdEnquiry by position from column 0 to 11, so the bound data must supply at least
    ''' twelve columns in this order. Unlike the other methods here, it leaves the cursor unchanged.
    ''' </summary>
    Private Sub wp_AddTableStyles()

        Try
            'Adding Table Style and Grid Column
            grdEnquiry.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)
            With grdEnquiry
                .Columns(0).HeaderText = "Lead No." : .Columns(0).Width = 120 : .Columns(0).ReadOnly = True
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(1).HeaderText = "Date" : .Columns(1).Width = 90 : .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' The Time column is shown only for editions outside 1, 3, 4, 5 and 6, such as 2
                ' or 7.
                Select Case lg_Edition
                    Case 1, 3, 4, 5, 6

                        .Columns(2).Visible = False
                    Case Else

                        .Columns(2).HeaderText = "Time" : .Columns(2).Width = 120 : .Columns(2).ReadOnly = True
                        .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                End Select

                ' Columns 3, 9, 10 and 11 are hidden for every edition. They stay in the grid's
                ' data, where code can still read them by index.
                .Columns(3).Visible = False

                .Columns(4).HeaderText = "Name" : .Columns(4).Width = 150 : .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).HeaderText = "Contact Person" : .Columns(5).Width = 150 : .Columns(5).ReadOnly = True
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(6).HeaderText = "Amount" : .Columns(6).Width = 180 : .Columns(6).ReadOnly = True
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' Team is shown only for edition 5, the same edition that shows Document Type in
                ' the attachment grid.
                Select Case lg_Edition
                    Case 5

                        .Columns(7).HeaderText = "Team" : .Columns(7).Width = 150 : .Columns(7).ReadOnly = True
                        .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                    Case Else
                        .Columns(7).Visible = False
                End Select

                .Columns(8).HeaderText = "Assigned To" : .Columns(8).Width = 150 : .Columns(8).ReadOnly = True
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(9).Visible = False

                .Columns(10).Visible = False

                .Columns(11).Visible = False

            End With



        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try

    End Sub

#End Region

#Region "Procedure : wp_CP_Settings"

    ''' <summary>
    ''' Reads both attachment switches once and stores them in form fields, so later code uses these
    ''' saved values rather than asking the settings objects again.
    ''' </summary>
    Private Sub wp_CP_Settings()
        Me.Cursor = Cursors.WaitCursor
        Try
            wo_cpAttachment = New clsControlPanel.Attachment()
            wb_EnableAttachment = wo_cpAttachment.pIsAttachment

            'attachment S
            wo_cpAttachmentS = New clsControlPanel.AttachmentS()
            wb_EnableAttachment_S = wo_cpAttachmentS.pIsAttachmentS

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow


    End Sub

#End Region

End Class
