' Sets up the follow-up form when it loads and handles the enquiry grid, the show-all toggle, the
' search buttons and the contact grid. Loading checks rights, then fills and formats grids, and
' binds empty result sets so the product, quotation and contact grids have columns before the
' style routines index them. Clicking an enquiry row stores its ID in wl_enqID and calls
' wp_Retrieve. The search buttons reset that ID and clear the form before searching. CallingFrm
' decides the rights module, the query variant and which shared ObjectForm reference is released
' on closing.
#Region "Imports"
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win.UltraWinToolbars
Imports System.Data.sqlclient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.Office.Interop
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Printing
Imports QuotationTracker.ClsReportLoader
Imports QuotationTracker.ClsScheduler
Imports QuotationTracker.ClsOutlookCalendar

#End Region

Partial Public Class frmFollowUp
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Events"

    ''' <summary>
    ''' Runs once on load, and the order matters: rights are set before any data is filled, grids
    ''' are filled before their styles are applied, and the search controls are filled last. Any
    ''' exception stops the remaining steps, shows the message, and still restores the cursor in
    ''' Finally.
    ''' </summary>
    Private Sub frmFollowUp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Icon = My.Resources.ST_Bg_Icon
            Me.WindowState = FormWindowState.Maximized

            ' The caption is cleared here so that wp_set_Title_onLoad can set it.
            Me.Text = ""
            wp_set_Title_onLoad()
            wp_SetIcon()

            ' Search Box
            SearchBox.BringToFront() 'To set Expand group Panel controls at front
            ' The checkbox is placed at a fixed position after the search box is brought to the
            ' front, so it stays in its set spot next to the expandable panel.
            ChkShowAll.Location = New Point(930, 56)


            ' Rights are applied before the grids are filled, so buttons and menu items are
            ' already enabled or disabled when data appears.
            wp_CheckRightsOnLoad()

            wp_Fill()
            wp_Fill_PendingFollowup()
            wp_TableFormat()
            wp_AddTableStyles()

            ' The WHERE 1 <> 1 condition returns no rows but keeps the full column list with its
            ' aliases. The grid gets the Product Name, Quantity, Rate and Amount columns, which
            ' wp_AddTableStylesToProduct can then format before any enquiry is chosen.
            Dim ls_select As String
            ls_select = "SELECT Product.prodName AS [Product Name], EnquiryProduct.epQuantity AS [Quantity], " &
                        " EnquiryProduct.epRate AS [Rate], " &
                        "EnquiryProduct.epAmount AS [Amount] " &
                        "FROM Product INNER JOIN EnquiryProduct ON Product.prodID = EnquiryProduct.prodID WHERE 1 <> 1"
            ' dt_ProductDetail is kept in a form field, so it is the same table the grid is bound
            ' to and can be filled later.
            dt_ProductDetail = clsDataStore.Access.FillStatement(ls_select)
            grdProductDetails.DataSource = dt_ProductDetail
            wp_AddTableStylesToProduct()


            ' The same empty-schema trick gives the quotation grid its three aliased columns so
            ' that wp_AddTableStylesQuotation has columns to style.
            ls_select = "SELECT QuotationHeader.qhID AS [Quotation No],QuotationHeader.qhDate AS [Date], QuotationHeader.qhNetAmount AS [Amount] FROM QuotationHeader WHERE 1 <> 1 "
            odt_Quotation = clsDataStore.Access.FillStatement(ls_select)
            grdQuotation.DataSource = odt_Quotation
            wp_AddTableStylesQuotation()

            ' The integer 0 is turned into the text "0", so the amount box starts with a number
            ' and not an empty string.
            txtAmount.Text = 0 'To add Value

            ' The blank contact fill must come before wp_AddContactTableStyle, because that
            ' routine reaches columns 0 to 7 by index and would fail on an unbound grid.
            wp_FillGrid_Contact_Blank()
            wp_AddContactTableStyle()
            wp_SetCurrentMonth()
            wp_SetControlEdition()
            wp_SetRemarkLength()

            ' The enquiry label and grid are moved to fixed points only after all grids are set
            ' up, which places them in their final layout.
            lblEnquiryDetails.Location = New Point(31, 56)
            grdEnquiry.Location = New Point(33, 77)

            wp_FillSearch_Combo()
            wp_FillSearch_Text()
            wp_SetReportTitle()

            lblFiltered.Text = ""

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Binds the contact grid to a zero-row result from LeadContact joined to Enquiry. The columns
    ''' follow the SELECT order: enqID, lConID, name, designation, mobile, telephone, email and
    ''' address. wp_AddContactTableStyle depends on that order.
    ''' </summary>
    Private Sub wp_FillGrid_Contact_Blank()
        Cursor = Cursors.WaitCursor
        Try
            Dim ls_SQL As String = " SELECT enq.enqID,lc.lConID,lc.lConName,lc.lConDesignation,lc.lConMobile, " &
                                    " lc.lConTelephone,lc.lConEmailID,lc.lConAddress FROM LeadContact lc " &
                                    " LEFT JOIN Enquiry enq ON lc.enqID=enq.enqID " &
                                    " WHERE 1 <> 1 "

            grdContact.DataSource = clsDataStore.Access.FillStatement(ls_SQL)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Clicking any cell selects the enquiry of the current row, not of the clicked cell's event
    ''' row. On an empty grid nothing is read or retrieved.
    ''' </summary>
    Private Sub grdEnquiry_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdEnquiry.CellClick
        Cursor = Cursors.WaitCursor
        Try
            If grdEnquiry.RowCount = 0 Then Exit Try
            ' The ID column has different names depending on which query filled the grid. Lead No
            ' is used when present, otherwise Enquiry No. The ChkShowAll queries, for example,
            ' create Enquiry No.
            Dim ls_LeadCol As String = If(grdEnquiry.Columns.Contains("Lead No"), "Lead No", "Enquiry No")
            ' wl_enqID has to be set before wp_Retrieve, which runs next on the same form.
            wl_enqID = CInt(grdEnquiry.Item(ls_LeadCol, grdEnquiry.CurrentRow.Index).Value) 'To Store Enquiry Id // As the Same Form is Called Twice // Dynamic
            wp_Retrieve()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow


    End Sub

    ''' <summary>
    ''' Rebuilds the enquiry list for the My and Organization callers. Both variants keep only rows
    ''' where enqStatus_syscID is 0. My also limits rows to the signed-in employee gl_EmpID. For any
    ''' other CallingFrm value no query text is built and ls_leadQuery stays empty.
    ''' </summary>
    Private Sub ChkShowAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkShowAll.CheckedChanged
        Dim ls_leadQuery As String = ""
        Dim lob_leadDate As New ClsConditionBuilder
        Dim ls_FupDate As String
        Try
            ' When checked, every open enquiry is shown whatever its next follow-up date, newest
            ' enquiry ID first.
            If ChkShowAll.Checked = True Then

                Select Case CallingFrm
                    Case "My"
                        ls_leadQuery = " SELECT Enquiry.enqID as [Enquiry No], Enquiry.enqDate as [Enquiry Date], Enquiry.enqName as [Customer], Enquiry.enqContactPerson, " &
                                        "Enquiry.enqAmount,Employee.empName AS [Employee], Enquiry.enqAddress as [Address],  Enquiry.enqTelephone as [Telephone],  " &
                                        "Enquiry.enqNextFupDate as [Next Followup Date], " & ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as [Next Followup Time], " &
                                        "Enquiry.enqNextFupRemarks as [Next Followup Notes], Enquiry.enqType_usrcID,Enquiry.enqClosureDate " &
                                        "FROM Enquiry " &
                                        "LEFT JOIN Employee ON Employee.empID = Enquiry.empID  " &
                                        "WHERE ((Enquiry.enqStatus_syscID)=0)  AND Enquiry.Empid = " & gl_EmpID & " ORDER BY Enquiry.EnqId DESC"

                    Case "Organization"
                        ls_leadQuery = " SELECT Enquiry.enqID as [Enquiry No], Enquiry.enqDate as [Enquiry Date], " &
                                        "Enquiry.enqName as [Customer],Enquiry.enqContactPerson, Enquiry.enqAmount, Employee.empName AS [Employee], " &
                                        "Enquiry.enqAddress as [Address],  Enquiry.enqTelephone as [Telephone],  " &
                                        "Enquiry.enqNextFupDate as [Next Followup Date], " & ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as [Next Followup Time], " &
                                        "Enquiry.enqNextFupRemarks as [Next Followup Notes], Enquiry.enqType_usrcID,Enquiry.enqClosureDate " &
                                        "FROM Enquiry  " &
                                        "LEFT JOIN Employee ON Employee.empID = Enquiry.empID  " &
                                        "WHERE ((Enquiry.enqStatus_syscID)=0)  " &
                                        "ORDER BY Enquiry.EnqId DESC"

                End Select
                ' The result is stored in ObjectForm.dt_followup and then bound, so the shared
                ' table and the grid show the same rows.
                ObjectForm.dt_followup = clsDataStore.Access.FillStatement(ls_leadQuery)
                grdEnquiry.DataSource = ObjectForm.dt_followup

            Else

                ' When unchecked, only enquiries whose next follow-up date is before today, or who
                ' have no date, are listed.
                Select Case CallingFrm

                    Case "My"
                        ls_leadQuery = " SELECT Enquiry.enqID as [Enquiry No], Enquiry.enqDate as [Enquiry Date], " &
                                    "Enquiry.enqName as [Customer],Enquiry.enqContactPerson, Enquiry.enqAmount, Employee.empName AS [Employee], " &
                                    "Enquiry.enqAddress as [Address],  Enquiry.enqTelephone as [Telephone],  " &
                                    "Enquiry.enqNextFupDate as [Next Followup Date], " & ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as [Next Followup Time], " &
                                    "Enquiry.enqNextFupRemarks as [Next Followup Notes], Enquiry.enqType_usrcID,Enquiry.enqClosureDate " &
                                    "FROM Enquiry " &
                                    "LEFT JOIN Employee ON Employee.empID = Enquiry.empID  " &
                                    "WHERE ("

                        ' BaseQuery is cleared so that GetQuery gives back just the date
                        ' condition, which is placed right after the open parenthesis that ends
                        ' the select text.
                        lob_leadDate.BaseQuery = ""
                        ' The condition compares with Now.Date, which is midnight today. So a
                        ' follow-up dated yesterday is listed, while one dated today or later is
                        ' not.
                        lob_leadDate.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.Less, ClsConditionBuilder.DataType.DateTime, Now.Date, Nothing, True)
                        ls_FupDate = lob_leadDate.GetQuery()

                        ' The Is Null branch and the closing parenthesis finish the group. This
                        ' makes the result (date < today Or date Is Null) AND status = 0, so the
                        ' OR does not escape the status and employee filters.
                        ls_leadQuery = (ls_leadQuery + ls_FupDate + " Or Enquiry.enqNextFupDate Is Null) " &
                                                         "AND Enquiry.enqStatus_syscID=0  AND Enquiry.Empid = " & gl_EmpID & " " &
                                                         "ORDER BY Enquiry.EnqId DESC")

                    Case "Organization"
                        ls_leadQuery = " SELECT Enquiry.enqID as [Enquiry No], Enquiry.enqDate as [Enquiry Date], " &
                                    "Enquiry.enqName as [Customer],Enquiry.enqContactPerson, Enquiry.enqAmount, Employee.empName AS [Employee], " &
                                    "Enquiry.enqAddress as [Address],  Enquiry.enqTelephone as [Telephone],  " &
                                    "Enquiry.enqNextFupDate as [Next Followup Date], " & ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " as [Next Followup Time], " &
                                    "Enquiry.enqNextFupRemarks as [Next Followup Notes], Enquiry.enqType_usrcID,Enquiry.enqClosureDate " &
                                    "FROM Enquiry " &
                                    "LEFT JOIN Employee ON Employee.empID = Enquiry.empID  " &
                                    "WHERE ("

                        ' Same date condition as the My branch, without the employee filter.
                        lob_leadDate.BaseQuery = ""
                        lob_leadDate.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.Less, ClsConditionBuilder.DataType.DateTime, Now.Date, Nothing, True)
                        ls_FupDate = lob_leadDate.GetQuery()

                        ls_leadQuery = (ls_leadQuery + ls_FupDate + " Or Enquiry.enqNextFupDate Is Null) " &
                                                         "AND Enquiry.enqStatus_syscID=0  " &
                                                         "ORDER BY Enquiry.EnqId DESC")


                End Select
                ObjectForm.dt_followup = clsDataStore.Access.FillStatement(ls_leadQuery)
                grdEnquiry.DataSource = ObjectForm.dt_followup
            End If
            ' Selection is cleared after rebinding so that no row looks chosen before the user
            ' clicks one.
            grdEnquiry.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Resetting wl_enqID means no enquiry stays selected for this instance. Setting the ObjectForm
    ''' reference that matches CallingFrm to Nothing means the shared field no longer points at this
    ''' closed form.
    ''' </summary>
    Private Sub frmFollowUp_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            wl_enqID = 0
            Select Case CallingFrm
                Case "My"
                    ObjectForm.ObjFrmFollowUp_My = Nothing
                Case "Coordinator"
                    ObjectForm.ObjFrmFollowUp_Coordinator = Nothing
                Case "Team"
                    ObjectForm.ObjFrmFollowUp_Team = Nothing
                Case "Organization"
                    ObjectForm.ObjFrmFollowUp_Org = Nothing
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#Region "Contact Tab"


    ''' <summary>
    ''' Starts a filtered search. The stored enquiry ID is reset and the form cleared first, so
    ''' details of an earlier selection do not stay next to the new results. wp_Search(False) runs
    ''' the search and the label marks the list as filtered.
    ''' </summary>
    Private Sub btnSerach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSerach.Click
        Dim ls_leadQuery As String = ""
        Dim lob_leadDate As New ClsConditionBuilder
        Dim lob_FupNextDate As New ClsConditionBuilder
        Dim ls_sql As String

        Try
            Cursor = Cursors.WaitCursor
            wl_enqID = 0
            wp_Clear()
            wp_Search(False)
            lblFiltered.Text = "Filtered Leads"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Cursor = Cursors.Arrow
        End Try

    End Sub

    ''' <summary>
    ''' Same reset as the search button, but wp_Search(True) is called and the filtered label is
    ''' cleared, which marks the list as unfiltered.
    ''' </summary>
    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Dim ls_leadQuery As String = ""
        Dim lob_leadDate As New ClsConditionBuilder
        Dim ls_sql As String
        Try
            Cursor = Cursors.WaitCursor
            wl_enqID = 0
            wp_Clear()
            wp_Search(True)
            lblFiltered.Text = ""
            Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Shows or hides the next follow-up detail columns of grdFollowUp together. Columns are found
    ''' by position (9, 10, 11 and 15), so a change to the column order of that grid's data source
    ''' changes which columns this toggles.
    ''' </summary>
    Private Sub chkShowNextDetail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowNextDetail.CheckedChanged
        Try
            If chkShowNextDetail.Checked = True Then
                With grdFollowUp
                    .Columns(9).Visible = True
                    .Columns(10).Visible = True
                    .Columns(11).Visible = True
                    .Columns(15).Visible = True
                End With
            Else
                With grdFollowUp
                    .Columns(9).Visible = False
                    .Columns(10).Visible = False
                    .Columns(11).Visible = False
                    .Columns(15).Visible = False
                End With
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region

#End Region

#Region "Procedures"


    ' Function to Check User Rights when Form Loads
    Private Sub wp_CheckRightsOnLoad()
        ' A profile ID of -1 skips every rights check, so the controls keep their current enabled
        ' state.
        Try
            If gl_ProfileID <> -1 Then

                ' To Fix All the module Rights 
                Select Case CallingFrm
                    Case "My"
                        wf_CheckModuleRights(38, bw_Add, bw_Modify, bw_Delete)

                    Case "Coordinator"
                        wf_CheckModuleRights(72, bw_Add, bw_Modify, bw_Delete)

                    Case "Team"
                        wf_CheckModuleRights(76, bw_Add, bw_Modify, bw_Delete)

                    Case "Organization"
                        wf_CheckModuleRights(10, bw_Add, bw_Modify, bw_Delete)

                End Select

                ' Add rights control the attach-file, add-follow-up button and both add-follow-up
                ' menu items as one group.
                If bw_Add = False Then
                    tsmAddAttachFile.Enabled = False
                    btnFollowupAdd.Enabled = False
                    tsmAddFollowupDetail.Enabled = False
                    tsmiAddFollowup.Enabled = False
                ElseIf bw_Add = True Then
                    tsmAddAttachFile.Enabled = True
                    btnFollowupAdd.Enabled = True
                    tsmAddFollowupDetail.Enabled = True
                    tsmiAddFollowup.Enabled = True
                End If

                ' Modify rights control only the edit button and the edit-detail menu item.
                If bw_Modify = False Then
                    btnFollowUpEdit.Enabled = False
                    tsmEditFollowupDetail.Enabled = False
                ElseIf bw_Modify = True Then
                    btnFollowUpEdit.Enabled = True
                    tsmEditFollowupDetail.Enabled = True
                End If

                ' Delete rights control the delete-attachment item, the delete button and the
                ' delete-detail item.
                If bw_Delete = False Then
                    tsmDeleteAttachFile.Enabled = False
                    btnFollowUpDelete.Enabled = False
                    tsmDeleteFollowupDetail.Enabled = False
                ElseIf bw_Delete = True Then
                    tsmDeleteAttachFile.Enabled = True
                    btnFollowUpDelete.Enabled = True
                    tsmDeleteFollowupDetail.Enabled = True
                End If

                ' The add-quotation item copies the enabled state of the matching quotation entry
                ' in the main menu. For Coordinator and Team it is left unchanged.
                Select Case CallingFrm
                    Case "My"
                        tsmQuoAdd.Enabled = ow_Main.utmMenu.Tools("mnuMyQuotation").SharedProps.Enabled

                    Case "Organization"
                        tsmQuoAdd.Enabled = ow_Main.utmMenu.Tools("mnuOrgQuotation").SharedProps.Enabled

                End Select

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Formats the contact grid bound by wp_FillGrid_Contact_Blank. It sets headers by column
    ''' position, so it must run after that binding and relies on its SELECT order.
    ''' </summary>
    Private Sub wp_AddContactTableStyle()
        Cursor = Cursors.WaitCursor
        Try
            grdContact.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Regular, GraphicsUnit.Point)
            ' Columns 0 and 1 are enqID and lConID. They stay bound but hidden, so their values
            ' can still be read from a row.
            With grdContact

                '' hide leadID and contact ID
                .Columns(0).Visible = False
                .Columns(1).Visible = False

                ' ''Change the Header of grid and set Settings
                .Columns(2).HeaderText = "Name"
                ' Each visible contact column is read-only, fixed in width and left-aligned, so
                ' the grid only displays contacts and the user cannot resize the columns.
                .Columns(2).ReadOnly = True
                .Columns(2).Resizable = DataGridViewTriState.False
                .Columns(2).Width = 120
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


                .Columns(3).HeaderText = "Designation"
                .Columns(3).ReadOnly = True
                .Columns(3).Resizable = DataGridViewTriState.False
                .Columns(3).Width = 150
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


                .Columns(4).HeaderText = "Mobile No"
                .Columns(4).ReadOnly = True
                .Columns(4).Resizable = DataGridViewTriState.False
                .Columns(4).Width = 150
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).HeaderText = "Telephone No"
                .Columns(5).ReadOnly = True
                .Columns(5).Resizable = DataGridViewTriState.False
                .Columns(5).Width = 150
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(6).HeaderText = "Email"
                .Columns(6).ReadOnly = True
                .Columns(6).Resizable = DataGridViewTriState.False
                .Columns(6).Width = 120
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(7).HeaderText = "Address"
                .Columns(7).ReadOnly = True
                .Columns(7).Resizable = DataGridViewTriState.False
                .Columns(7).Width = 120
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

#End Region

End Class
