''' <summary>
''' Lets the user pick an active customer from a grid, see that customer's contacts, tick some of
''' them, and hand the result back to whichever new-enquiry form is named by CallingFrm. Load binds
''' and styles both grids and fills the search selectors. Clicking a customer row fills dt_CusName
''' and reloads the contact grid. wp_OK, reached from the Save button or Ctrl+O, reads dt_CusName
''' and the ticked contact rows, copies them into the caller's form and into the caller-supplied
''' LeadContact table, then closes. The caller must set CallingFrm, ShowCustomer and LeadContact
''' before the form loads, because the first customer query depends on the first two and wp_OK
''' writes into the third. Two search paths rebuild the customer grid: a name-only box (wp_Search)
''' and a floating SearchBox panel with name, text-field and lookup filters (wp_CustomerSearch).
''' </summary>
Public Class frmEnquiryCustomer
    Implements ITransaction

    ''' <summary>
    ''' Detail row for the customer last clicked, filled by wp_RetrieveCustomerDetails. wp_OK treats
    ''' Nothing as "no customer chosen" and otherwise reads only Rows(0). A new search does not
    ''' clear it, so it keeps the last clicked customer even if that customer is no longer listed.
    ''' </summary>
    Public dt_CusName As DataTable
    Public ws_FormName As String
    ''' <summary>
    ''' Backing field for CallingFrm. The code compares it only against "My", "Coordinator", "Team"
    ''' and "Organization". Any other value makes wp_OK and tsmiDetach_Click update no caller form.
    ''' </summary>
    Public ls_callingfrm As String
    ''' <summary>
    ''' Caller-owned table that wp_OK appends ticked contacts to. It must already have the columns
    ''' lConName, lConDesignation, lConMobile, lConTelephone, lConEmailID and lConAddress.
    ''' </summary>
    Public wodt_LeadContact As DataTable
    ''' <summary>
    ''' Read only in edition 5 when CallingFrm is "My". The value 9 lists all active customers and
    ''' 10 lists only customers with enquiries for ObjectForm.gl_EmpID. Any other value leaves the
    ''' base query empty.
    ''' </summary>
    Private wl_ShowCustomer As Long
    ''' <summary>
    ''' Grab point inside SearchBox, in the box's own coordinates, recorded on left mouse-down and
    ''' used by SearchBox_MouseMove to drag the panel.
    ''' </summary>
    Private wl_mloc As Point = New Point()

    ''' <summary>
    ''' The custom renderer is assigned after InitializeComponent because TlStrip only exists once
    ''' the designer code has created it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        TlStrip.Renderer = New ClsToolbarRenderer()
    End Sub

    ''' <summary>
    ''' Route key for wp_OK and tsmiDetach_Click, and one of the inputs that chooses the customer
    ''' query in edition 5.
    ''' </summary>
    Public Property CallingFrm() As String
        Get
            Return ls_callingfrm
        End Get
        Set(ByVal value As String)
            ls_callingfrm = value
        End Set
    End Property

    ''' <summary>
    ''' Exposes the caller's contact table. Assign it before OK is pressed, since wp_OK adds rows to
    ''' it directly.
    ''' </summary>
    Public Property LeadContact() As DataTable
        Get
            Return wodt_LeadContact
        End Get
        Set(ByVal value As DataTable)
            wodt_LeadContact = value
        End Set
    End Property

    ''' <summary>
    ''' Set before Load when edition is 5 and CallingFrm is "My". The first grid fill reads it once,
    ''' and each search reads it again.
    ''' </summary>
    Public Property ShowCustomer() As Long
        Get
            Return wl_ShowCustomer
        End Get
        Set(ByVal value As Long)
            wl_ShowCustomer = value
        End Set
    End Property

    ''' <summary>
    ''' Form-level shortcuts. Escape asks before closing. Ctrl+O acts as OK and Ctrl+M opens the
    ''' options drop-down, but only while the matching control is both enabled and visible, so a
    ''' shortcut cannot reach an action the UI has switched off.
    ''' </summary>
    Private Sub frmEnquiryCustomer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim ll_Answer As Long
        Try
            ' Key value 27 is Escape. MsgBox returns a MsgBoxResult, which is held in a Long and
            ' compared with Yes.
            If e.KeyValue = 27 Then
                ll_Answer = MsgBox("Do you wish to close the window ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "QuotationTracker")
                If ll_Answer = MsgBoxResult.Yes Then wp_Close()
            End If
            If e.Control Then
                ' KeyData carries the modifier bits together with the key, so only the exact
                ' Ctrl+letter combination matches. For example, Ctrl+Shift+O matches no case.
                Select Case e.KeyData
                    Case Keys.Control Or Keys.O
                        If btnSave.Enabled And btnSave.Visible Then wp_OK()
                    Case Keys.Control Or Keys.M
                        If tsdbOptions.Enabled And tsdbOptions.Visible Then tsdbOptions.ShowDropDown()
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub frmEnquiryCustomer_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave

    End Sub

    ''' <summary>
    ''' Load order matters. wp_fillGrdCustomer must bind the customer grid before
    ''' wp_CustomerTableStyles addresses its columns by index. wp_FillHeaderNameContact gives the
    ''' contact grid its columns before wp_CustomerContactTableStyle runs, even though no customer
    ''' has been clicked yet. Edition settings are applied before the search selectors are filled.
    ''' The Finally block puts the cursor back even if a step throws past its own handler.
    ''' </summary>
    Private Sub frmEnquiryCustomer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Cursor = Cursors.WaitCursor
            wp_CheckRightsOnLoad()
            wp_Fill()
            ' Binding must come first: the styling step that follows indexes Columns(0) through
            ' Columns(4) and fails on an unbound grid.
            wp_fillGrdCustomer()
            wp_CustomerTableStyles()
            wp_SetControlEdition()
            ' Binds an empty result that carries the contact column set, so the contact grid can
            ' be styled and its "Select" column named before any customer is clicked.
            wp_FillHeaderNameContact()
            wp_CustomerContactTableStyle()
            wp_FillSearchText()
            wp_FillSearchCombo()
            ' The tab captions with row counts are shown only in edition 5. The same check recurs
            ' after each click and search.
            If modLogin.lg_Edition = 5 Then wp_TotalCount()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' The Add Customer button copies the Enabled state of the main window's "mnuCustomer" menu
    ''' tool, so this form follows the same rights as the menu. If that tool key is absent, the
    ''' lookup throws and the message box shows the error.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            btnAddCustomer.Enabled = BasCommon.ow_Main.utmMenu.Tools("mnuCustomer").SharedProps.Enabled
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Clears the shared ObjectForm reference while this form closes, so that reference never
    ''' points at a closed instance. Every path that closes this form (Escape, Close button, OK,
    ''' detach, add customer) passes through here.
    ''' </summary>
    Private Sub frmEnquiryCustomer_closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ObjectForm.ObjFrmEnquiryCustomer = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

    End Function

    Public Sub wp_Add() Implements ITransaction.wp_Add

    End Sub

    Public Sub wp_Clear() Implements ITransaction.wp_Clear

    End Sub

    Public Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    Public Sub wp_Edit() Implements ITransaction.wp_Edit

    End Sub

    Public Sub wp_Fill() Implements ITransaction.wp_Fill

    End Sub

    Private Sub wp_FillHeaderNameContact()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_Query As String = " SELECT cus.cusID,cc.cConID,cc.cConName,cc.cConDesignation,cc.cConMobile,  cc.cConTelephone,cc.cConEmailID,cc.cConAddress FROM (CustomerContact cc  LEFT JOIN Customer cus ON cc.cusID=cus.cusID) WHERE 1 <> 1 "
            grdCustomerContact.DataSource = clsDataStore.Access.FillStatement(ls_Query)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Styles columns by position, matching the SELECT order in wp_fillGrdCustomer: 0 cusID
    ''' (hidden), 1 cusName, 2 cusContactPerson, 3 region name, 4 cusAddress. Any change to that
    ''' SELECT's column order must be mirrored here. If the grid has fewer than five columns, the
    ''' indexer throws and the error is shown.
    ''' </summary>
    Private Sub wp_CustomerTableStyles()
        Me.Cursor = Cursors.WaitCursor
        Try
            grdCustomer.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)
            With grdCustomer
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
                If modLogin.lg_Edition = 3 Then
                    .Columns(3).Visible = False
                ElseIf modLogin.lg_Edition = 4 Or modLogin.lg_Edition = 5 Or modLogin.lg_Edition = 7 Then
                    .Columns(3).HeaderText = "Region"
                    .Columns(3).ReadOnly = True
                    .Columns(3).Resizable = DataGridViewTriState.True
                    .Columns(3).Width = 120
                    .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                End If
                .Columns(4).HeaderText = "Address"
                .Columns(4).ReadOnly = True
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).Width = 120
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Column 0 is treated as the checkbox column, and indices 1–8 line up with the eight columns
    ''' of the contact query: 1 cusID and 2 cConID are hidden, 3 cConName, 4 cConDesignation, 5
    ''' cConMobile, 6 cConTelephone, 7 cConEmailID, 8 cConAddress. Every data column is set
    ''' read-only, but column 0 is not, so only the tick box stays editable. The method runs again
    ''' after each rebind in grdCustomer_CellClick.
    ''' </summary>
    Private Sub wp_CustomerContactTableStyle()
        Me.Cursor = Cursors.WaitCursor
        Try
            grdCustomerContact.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)
            With grdCustomerContact
                .Columns(0).HeaderText = "Select"
                .Columns(0).Resizable = DataGridViewTriState.False
                .Columns(0).Width = 80
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                ' The name "Select" is what wp_OK and chkSelectAllContact_CheckedChanged use to
                ' find the tick cell. Renaming it here breaks both.
                .Columns(0).Name = "Select"
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).HeaderText = "Name"
                .Columns(3).ReadOnly = True
                .Columns(3).Resizable = DataGridViewTriState.False
                .Columns(3).Width = 120
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(4).HeaderText = "Designation"
                .Columns(4).ReadOnly = True
                .Columns(4).Resizable = DataGridViewTriState.False
                .Columns(4).Width = 150
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(5).HeaderText = "Mobile No"
                .Columns(5).ReadOnly = True
                .Columns(5).Resizable = DataGridViewTriState.False
                .Columns(5).Width = 150
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(6).HeaderText = "Telephone No"
                .Columns(6).ReadOnly = True
                .Columns(6).Resizable = DataGridViewTriState.False
                .Columns(6).Width = 150
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(7).HeaderText = "Email ID"
                .Columns(7).ReadOnly = True
                .Columns(7).Resizable = DataGridViewTriState.False
                .Columns(7).Width = 120
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(8).HeaderText = "Address"
                .Columns(8).ReadOnly = True
                .Columns(8).Resizable = DataGridViewTriState.False
                .Columns(8).Width = 120
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Chooses the customer list query by edition. Editions 3, 4 and 7 list every active customer.
    ''' Edition 5 depends on CallingFrm and, for "My", on wl_ShowCustomer. This same selection is
    ''' repeated in wp_Search and wp_CustomerSearch, so a change here usually belongs in all three.
    ''' Any combination not listed leaves ls_Query empty before the ORDER BY clause is appended.
    ''' </summary>
    Public Sub wp_fillGrdCustomer()
        Me.Cursor = Cursors.WaitCursor
        Dim ls_Query As String
        Try
            ls_Query = ""
            Select Case modLogin.lg_Edition
                Case 3, 4, 7
                    ' The active flag is written as whatever literal
                    ' ClsValueParser.BooleanValue(True) produces, so the text matches the
                    ' database's boolean form. The LEFT JOIN keeps customers that have no region
                    ' row; their region name comes back null.
                    ls_Query = "SELECT Customer.cusID, Customer.cusName, Customer.cusContactPerson, Region.usrcName, Customer.cusAddress FROM Customer LEFT JOIN usrChild AS Region ON Customer.cusRegion_usrcID = Region.usrcID WHERE cusIsActive = " & ClsValueParser.BooleanValue(True)
                Case 5
                    If CallingFrm = "My" Then
                        If wl_ShowCustomer = 9 Then
                            ls_Query = "SELECT Customer.cusID, Customer.cusName, Customer.cusContactPerson, Region.usrcName, Customer.cusAddress FROM Customer LEFT JOIN usrChild AS Region ON Customer.cusRegion_usrcID = Region.usrcID WHERE cusIsActive = " & ClsValueParser.BooleanValue(True)
                        ElseIf wl_ShowCustomer = 10 Then
                            ' The join to Enquiry yields one row per enquiry, so DISTINCT
                            ' collapses repeats. For example, a customer with three enquiries for
                            ' employee 12 would otherwise appear three times. The employee ID is
                            ' concatenated as a number from ObjectForm.gl_EmpID.
                            ls_Query = " SELECT Distinct Customer.cusID, Customer.cusName, Customer.cusContactPerson, Region.usrcName, Customer.cusAddress  FROM Enquiry enq INNER JOIN Customer ON Customer.cusID=enq.cusID  LEFT JOIN usrChild AS Region ON Customer.cusRegion_usrcID = Region.usrcID  WHERE Customer.cusIsActive = " & ClsValueParser.BooleanValue(True) & " AND empID= " & ObjectForm.gl_EmpID
                        End If
                    ElseIf CallingFrm = "Organization" Or CallingFrm = "Coordinator" Or CallingFrm = "Team" Then
                        ls_Query = "SELECT Customer.cusID, Customer.cusName, Customer.cusContactPerson, Region.usrcName, Customer.cusAddress FROM Customer LEFT JOIN usrChild AS Region ON Customer.cusRegion_usrcID = Region.usrcID WHERE cusIsActive = " & ClsValueParser.BooleanValue(True)
                    End If
            End Select
            ' Sorting is appended after the branch so every query variant is ordered by customer
            ' name, ascending.
            ls_Query &= "  ORDER BY Customer.cusName Asc"
            grdCustomer.DataSource = clsDataStore.Access.FillStatement(ls_Query)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

    End Sub

    ''' <summary>
    ''' Fetches the full detail row for the grid's current customer, using the cusID cell of
    ''' CurrentRow rather than the clicked cell. Type and region IDs are re-selected from the joined
    ''' usrChild rows and aliased to cusType_usrcID and cusRegion_usrcID, which is what wp_OK reads.
    ''' When no matching usrChild row exists, those come back as DBNull. If the query throws,
    ''' dt_CusName keeps its previous value.
    ''' </summary>
    Private Sub wp_RetrieveCustomerDetails()
        Try
            Dim ls_Query As String = "SELECT Customer.cusID, Customer.cusName, Customer.cusAddress, Customer.cusTelNo, Customer.cusMobileNo,  Customer.cusEmail, Customer.cusWebsite, CustomerType.usrcID as cusType_usrcID, Region.usrcID as cusRegion_usrcID,Customer.cusContactPerson FROM (Customer LEFT JOIN usrChild AS CustomerType ON Customer.cusType_usrcID = CustomerType.usrcID)  LEFT JOIN usrChild AS Region ON Customer.cusRegion_usrcID = Region.usrcID WHERE Customer.cusID = " & CLng(grdCustomer("cusID", grdCustomer.CurrentRow.Index).Value)
            dt_CusName = clsDataStore.Access.FillStatement(ls_Query)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            wp_Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Me.Close raises the Closing event, so frmEnquiryCustomer_closing clears the shared
    ''' ObjectForm reference on this path too.
    ''' </summary>
    Private Sub wp_Close()
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' After confirmation, closes this form and then opens the customer form as an MDI child of the
    ''' main window. If the customer form already exists, it is focused instead, so only one
    ''' instance is kept in ObjectForm.ObjFrmCustomer.
    ''' </summary>
    Private Sub btnAddCustomer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddCustomer.Click
        Try
            If MessageBox.Show("This will close the current form?", "About to Close", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                ' Execution continues after Close returns, so the customer form below is still
                ' opened or focused even though this form is already closing.
                Me.Close()
                If IsNothing(ObjectForm.ObjFrmCustomer) Then
                    ObjectForm.ObjFrmCustomer = New frmCustomer()
                    ObjectForm.ObjFrmCustomer.MdiParent = BasCommon.ow_Main
                    ObjectForm.ObjFrmCustomer.Show()
                Else
                    ObjectForm.ObjFrmCustomer.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnCustomerRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Shares wp_OK with the Ctrl+O shortcut. wp_OK traps its own errors, so the cursor is reset
    ''' here in the normal flow.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_OK()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Commits the chosen customer to the calling form, then appends ticked contacts to
    ''' wodt_LeadContact and closes. If no customer row has been clicked, it only flags the grid and
    ''' keeps the form open.
    ''' </summary>
    Private Sub wp_OK()
        Dim ll_Row As Long
        Dim lo_Row As DataRow
        Try
            ll_Row = 0
            ' Moving focus off grdCustomerContact ends any cell edit in progress, so a tick box
            ' changed just before pressing OK is committed before the loop below reads it.
            chkSelectAllContact.Focus()
            If IsNothing(dt_CusName) Then
                MsgBox("Please select the customer", MsgBoxStyle.Exclamation, "QuotationTracker")
                errProvider.SetError(grdCustomer, "Please select the customer")
            Else
                ' Each branch writes the same fields into a different enquiry form held in
                ' ObjectForm. An unmatched CallingFrm copies no customer data but still adds
                ' contacts and closes.
                Select Case CallingFrm
                    Case "My"
                        ObjectForm.ObjFrmNewEnquiry_My.picCustomer.Visible = True
                        ' picCustomer is the link marker: it is made visible and its Tag holds the
                        ' customer name. tsmiDetach_Click reverses exactly this picture state and
                        ' wl_cusID.
                        ObjectForm.ObjFrmNewEnquiry_My.picCustomer.Tag = IIf(Not IsDBNull(dt_CusName.Rows(0)("cusName")), dt_CusName.Rows(0)("cusName"), "")
                        ' The customer ID link is always written, even when the caller's name box
                        ' already has text. DataTable column lookups fall back to case-insensitive
                        ' matching, so "CusID" finds the cusID column.
                        ObjectForm.ObjFrmNewEnquiry_My.wl_cusID = CLng(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusID")), dt_CusName.Rows(0)("CusID"), ""))
                        ' Contact fields are filled only when the caller's name box is empty, so
                        ' details the user already typed are kept. For example, if "Acme" was
                        ' typed first, only the ID and the marker change.
                        If ObjectForm.ObjFrmNewEnquiry_My.txtName.Text = "" Then
                            ObjectForm.ObjFrmNewEnquiry_My.txtName.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("cusName")), dt_CusName.Rows(0)("cusName"), ""))
                            ObjectForm.ObjFrmNewEnquiry_My.txtAddress.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusAddress")), dt_CusName.Rows(0)("CusAddress"), ""))
                            ObjectForm.ObjFrmNewEnquiry_My.txtTelNo.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusTelNo")), dt_CusName.Rows(0)("CusTelNo"), ""))
                            ObjectForm.ObjFrmNewEnquiry_My.txtMobileNo.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusMobileNo")), dt_CusName.Rows(0)("CusMobileNo"), ""))
                            ObjectForm.ObjFrmNewEnquiry_My.txtEmailId.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusEmail")), dt_CusName.Rows(0)("CusEmail"), ""))
                            ObjectForm.ObjFrmNewEnquiry_My.txtWebsite.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusWebsite")), dt_CusName.Rows(0)("CusWebsite"), ""))
                            ' A null type or region ID is mapped to 0 before it is assigned as the
                            ' combo's SelectedValue.
                            ObjectForm.ObjFrmNewEnquiry_My.cboCustType.SelectedValue = IIf(Not IsDBNull(dt_CusName.Rows(0)("CusType_usrcID")), dt_CusName.Rows(0)("CusType_usrcID"), 0)
                            ObjectForm.ObjFrmNewEnquiry_My.cboRegion.SelectedValue = IIf(Not IsDBNull(dt_CusName.Rows(0)("cusRegion_usrcID")), dt_CusName.Rows(0)("cusRegion_usrcID"), 0)
                            ObjectForm.ObjFrmNewEnquiry_My.txtContactPerson.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusContactPerson")), dt_CusName.Rows(0)("CusContactPerson"), ""))
                        End If
                    Case "Coordinator"
                        ObjectForm.ObjFrmNewEnquiry_Coordinator.picCustomer.Visible = True
                        ObjectForm.ObjFrmNewEnquiry_Coordinator.picCustomer.Tag = IIf(Not IsDBNull(dt_CusName.Rows(0)("cusName")), dt_CusName.Rows(0)("cusName"), "")
                        ObjectForm.ObjFrmNewEnquiry_Coordinator.wl_cusID = CLng(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusID")), dt_CusName.Rows(0)("CusID"), ""))
                        If ObjectForm.ObjFrmNewEnquiry_Coordinator.txtName.Text = "" Then
                            ObjectForm.ObjFrmNewEnquiry_Coordinator.txtName.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("cusName")), dt_CusName.Rows(0)("cusName"), ""))
                            ObjectForm.ObjFrmNewEnquiry_Coordinator.txtAddress.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusAddress")), dt_CusName.Rows(0)("CusAddress"), ""))
                            ObjectForm.ObjFrmNewEnquiry_Coordinator.txtTelNo.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusTelNo")), dt_CusName.Rows(0)("CusTelNo"), ""))
                            ObjectForm.ObjFrmNewEnquiry_Coordinator.txtMobileNo.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusMobileNo")), dt_CusName.Rows(0)("CusMobileNo"), ""))
                            ObjectForm.ObjFrmNewEnquiry_Coordinator.txtEmailId.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusEmail")), dt_CusName.Rows(0)("CusEmail"), ""))
                            ObjectForm.ObjFrmNewEnquiry_Coordinator.txtWebsite.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusWebsite")), dt_CusName.Rows(0)("CusWebsite"), ""))
                            ObjectForm.ObjFrmNewEnquiry_Coordinator.cboCustType.SelectedValue = IIf(Not IsDBNull(dt_CusName.Rows(0)("CusType_usrcID")), dt_CusName.Rows(0)("CusType_usrcID"), 0)
                            ObjectForm.ObjFrmNewEnquiry_Coordinator.cboRegion.SelectedValue = IIf(Not IsDBNull(dt_CusName.Rows(0)("cusRegion_usrcID")), dt_CusName.Rows(0)("cusRegion_usrcID"), 0)
                            ObjectForm.ObjFrmNewEnquiry_Coordinator.txtContactPerson.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusContactPerson")), dt_CusName.Rows(0)("CusContactPerson"), ""))
                        End If
                    Case "Team"
                        ObjectForm.ObjFrmNewEnquiry_TeamManager.picCustomer.Visible = True
                        ObjectForm.ObjFrmNewEnquiry_TeamManager.picCustomer.Tag = IIf(Not IsDBNull(dt_CusName.Rows(0)("cusName")), dt_CusName.Rows(0)("cusName"), "")
                        ObjectForm.ObjFrmNewEnquiry_TeamManager.wl_cusID = CLng(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusID")), dt_CusName.Rows(0)("CusID"), ""))
                        If ObjectForm.ObjFrmNewEnquiry_TeamManager.txtName.Text = "" Then
                            ObjectForm.ObjFrmNewEnquiry_TeamManager.txtName.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("cusName")), dt_CusName.Rows(0)("cusName"), ""))
                            ObjectForm.ObjFrmNewEnquiry_TeamManager.txtAddress.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusAddress")), dt_CusName.Rows(0)("CusAddress"), ""))
                            ObjectForm.ObjFrmNewEnquiry_TeamManager.txtTelNo.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusTelNo")), dt_CusName.Rows(0)("CusTelNo"), ""))
                            ObjectForm.ObjFrmNewEnquiry_TeamManager.txtMobileNo.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusMobileNo")), dt_CusName.Rows(0)("CusMobileNo"), ""))
                            ObjectForm.ObjFrmNewEnquiry_TeamManager.txtEmailId.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusEmail")), dt_CusName.Rows(0)("CusEmail"), ""))
                            ObjectForm.ObjFrmNewEnquiry_TeamManager.txtWebsite.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusWebsite")), dt_CusName.Rows(0)("CusWebsite"), ""))
                            ObjectForm.ObjFrmNewEnquiry_TeamManager.cboCustType.SelectedValue = IIf(Not IsDBNull(dt_CusName.Rows(0)("CusType_usrcID")), dt_CusName.Rows(0)("CusType_usrcID"), 0)
                            ObjectForm.ObjFrmNewEnquiry_TeamManager.cboRegion.SelectedValue = IIf(Not IsDBNull(dt_CusName.Rows(0)("cusRegion_usrcID")), dt_CusName.Rows(0)("cusRegion_usrcID"), 0)
                            ObjectForm.ObjFrmNewEnquiry_TeamManager.txtContactPerson.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusContactPerson")), dt_CusName.Rows(0)("CusContactPerson"), ""))
                        End If
                    Case "Organization"
                        ObjectForm.ObjFrmNewEnquiry_Org.picCustomer.Visible = True
                        ObjectForm.ObjFrmNewEnquiry_Org.picCustomer.Tag = IIf(Not IsDBNull(dt_CusName.Rows(0)("cusName")), dt_CusName.Rows(0)("cusName"), "")
                        ObjectForm.ObjFrmNewEnquiry_Org.wl_cusID = CLng(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusID")), dt_CusName.Rows(0)("CusID"), ""))
                        If ObjectForm.ObjFrmNewEnquiry_Org.txtName.Text = "" Then
                            ObjectForm.ObjFrmNewEnquiry_Org.txtName.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("cusName")), dt_CusName.Rows(0)("cusName"), ""))
                            ObjectForm.ObjFrmNewEnquiry_Org.txtAddress.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusAddress")), dt_CusName.Rows(0)("CusAddress"), ""))
                            ObjectForm.ObjFrmNewEnquiry_Org.txtTelNo.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusTelNo")), dt_CusName.Rows(0)("CusTelNo"), ""))
                            ObjectForm.ObjFrmNewEnquiry_Org.txtMobileNo.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusMobileNo")), dt_CusName.Rows(0)("CusMobileNo"), ""))
                            ObjectForm.ObjFrmNewEnquiry_Org.txtEmailId.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusEmail")), dt_CusName.Rows(0)("CusEmail"), ""))
                            ObjectForm.ObjFrmNewEnquiry_Org.txtWebsite.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusWebsite")), dt_CusName.Rows(0)("CusWebsite"), ""))
                            ObjectForm.ObjFrmNewEnquiry_Org.cboCustType.SelectedValue = IIf(Not IsDBNull(dt_CusName.Rows(0)("CusType_usrcID")), dt_CusName.Rows(0)("CusType_usrcID"), 0)
                            ObjectForm.ObjFrmNewEnquiry_Org.cboRegion.SelectedValue = IIf(Not IsDBNull(dt_CusName.Rows(0)("cusRegion_usrcID")), dt_CusName.Rows(0)("cusRegion_usrcID"), 0)
                            ObjectForm.ObjFrmNewEnquiry_Org.txtContactPerson.Text = CStr(IIf(Not IsDBNull(dt_CusName.Rows(0)("CusContactPerson")), dt_CusName.Rows(0)("CusContactPerson"), ""))
                        End If
                End Select

                ' Walks every contact row and copies the ticked ones, mapping each cCon column to
                ' the matching lCon column. Rows already in wodt_LeadContact are not compared, so
                ' picking the same contact on two separate openings adds it twice.
                For ll_Row = 0 To grdCustomerContact.Rows.Count - 1
                    If grdCustomerContact.Rows(ll_Row).Cells("Select").Value = True Then
                        lo_Row = wodt_LeadContact.NewRow()
                        lo_Row("lConName") = grdCustomerContact.Rows(ll_Row).Cells("cConName").Value
                        lo_Row("lConDesignation") = grdCustomerContact.Rows(ll_Row).Cells("cConDesignation").Value
                        lo_Row("lConMobile") = grdCustomerContact.Rows(ll_Row).Cells("cConMobile").Value
                        lo_Row("lConTelephone") = grdCustomerContact.Rows(ll_Row).Cells("cConTelephone").Value
                        lo_Row("lConEmailID") = grdCustomerContact.Rows(ll_Row).Cells("cConEmailID").Value
                        lo_Row("lConAddress") = grdCustomerContact.Rows(ll_Row).Cells("cConAddress").Value
                        wodt_LeadContact.Rows.Add(lo_Row)
                        lo_Row = Nothing
                    End If
                Next
                ' Closing happens only on the success path; the "no customer" branch above leaves
                ' the form open.
                Me.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Same column set as the empty header query, filtered to one customer. Because the columns
    ''' match, the contact style's positional indices stay valid. cusID is numeric and concatenated
    ''' directly.
    ''' </summary>
    Private Sub wp_fillgrdCustomerContact(ByVal cusID As Long)
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_Query As String = " SELECT cus.cusID,cl.cConID,cl.cConName,cl.cConDesignation,cl.cConMobile,  cl.cConTelephone,cl.cConEmailID,cl.cConAddress FROM (CustomerContact cl  LEFT JOIN Customer cus ON cl.cusID=cus.cusID) WHERE cl.cusID =" & cusID
            grdCustomerContact.DataSource = clsDataStore.Access.FillStatement(ls_Query)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = BasCommon.gc_BackColor
            TlStrip.BackColor = BasCommon.gc_BackColor
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Trims the form to the edition. Edition 3 hides the contacts grid, its tab, select-all and
    ''' the whole lookup-search row, then moves the two search buttons up into the freed space.
    ''' Edition 4 hides contacts but keeps lookup search. Edition 7 hides only the contacts tab.
    ''' Other editions keep everything visible.
    ''' </summary>
    Private Sub wp_SetControlEdition()
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case modLogin.lg_Edition
                Case 3
                    chkSelectAllContact.Visible = False
                    grdCustomerContact.Visible = False
                    utcEnquiryCustomer.Tabs("cusContacts").Visible = False
                    lblSearchCombo.Visible = False
                    cboSearchCombo.Visible = False
                    cboSearchValue.Visible = False
                    ' The new positions (345, 85) and (15, 85) place the buttons where the hidden
                    ' lookup-search row was, inside the shorter 160-pixel box.
                    btnSearch1.Location = New Point(345, 85)
                    btnSearchAll1.Location = New Point(15, 85)
                    ' The box is expanded only while Height is assigned and is then collapsed
                    ' again, so it opens later at the 160-pixel size.
                    SearchBox.Expanded = True
                    SearchBox.Height = 160
                    SearchBox.Expanded = False
                Case 4
                    chkSelectAllContact.Visible = False
                    grdCustomerContact.Visible = False
                    utcEnquiryCustomer.Tabs("cusContacts").Visible = False
                Case 7
                    utcEnquiryCustomer.Tabs("cusContacts").Visible = False
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub cboName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Unlinks the customer from the calling form by hiding the marker, blanking its Tag and
    ''' setting wl_cusID to 0, then closes. Text fields already copied into the caller are left as
    ''' they are.
    ''' </summary>
    Private Sub tsmiDetach_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiDetach.Click
        Try
            Select Case CallingFrm
                Case "My"
                    ObjectForm.ObjFrmNewEnquiry_My.picCustomer.Visible = False
                    ObjectForm.ObjFrmNewEnquiry_My.picCustomer.Tag = ""
                    ObjectForm.ObjFrmNewEnquiry_My.wl_cusID = 0
                Case "Coordinator"
                    ObjectForm.ObjFrmNewEnquiry_Coordinator.picCustomer.Visible = False
                    ObjectForm.ObjFrmNewEnquiry_Coordinator.picCustomer.Tag = ""
                    ObjectForm.ObjFrmNewEnquiry_Coordinator.wl_cusID = 0
                Case "Team"
                    ObjectForm.ObjFrmNewEnquiry_TeamManager.picCustomer.Visible = False
                    ObjectForm.ObjFrmNewEnquiry_TeamManager.picCustomer.Tag = ""
                    ObjectForm.ObjFrmNewEnquiry_TeamManager.wl_cusID = 0
                Case "Organization"
                    ObjectForm.ObjFrmNewEnquiry_Org.picCustomer.Visible = False
                    ObjectForm.ObjFrmNewEnquiry_Org.picCustomer.Tag = ""
                    ObjectForm.ObjFrmNewEnquiry_Org.wl_cusID = 0
            End Select
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Loads details and contacts for the grid's current row, not for e.RowIndex, so a header click
    ''' reloads whichever row is current. An empty grid shows a message, and Exit Try jumps past the
    ''' rest so the cursor is still reset.
    ''' </summary>
    Private Sub grdCustomer_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdCustomer.CellClick
        Me.Cursor = Cursors.WaitCursor
        Dim ll_cusID As Long
        Try
            If grdCustomer.RowCount = 0 Then
                MsgBox("No Customer Details Found", MsgBoxStyle.Critical, "QuotationTracker")
                errProvider.SetError(grdCustomer, "No Customer Details Found")
                Exit Try
            End If
            ' Details are fetched first so dt_CusName matches the row whose contacts are shown
            ' next.
            wp_RetrieveCustomerDetails()
            ll_cusID = CLng(grdCustomer("cusID", grdCustomer.CurrentRow.Index).Value)
            wp_fillgrdCustomerContact(ll_cusID)
            ' Rebinding the contact grid regenerates its data columns, so headers, widths and the
            ' "Select" name are applied again after every load.
            wp_CustomerContactTableStyle()
            If modLogin.lg_Edition = 5 Then wp_TotalCount()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub grdCustomer_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdCustomer.CellContentClick

    End Sub

    Private Sub btnSearchCus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearchCus.Click
        Try
            wp_Search()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Name-only search from txtSearchCustomer. It uses the same base-query selection as
    ''' wp_fillGrdCustomer and adds a contains-condition on Customer.cusName through
    ''' ClsConditionBuilder. A rejected search string exits early, leaving the grid unchanged; the
    ''' Finally block still resets the cursor.
    ''' </summary>
    Private Sub wp_Search()
        Dim ls_Query As String
        Dim lo_Condition As New ClsConditionBuilder
        Try
            Me.Cursor = Cursors.WaitCursor
            Select Case modLogin.lg_Edition
                Case 3, 4, 7
                    ls_Query = "SELECT Customer.cusID, Customer.cusName, Customer.cusContactPerson, Region.usrcName, Customer.cusAddress FROM Customer LEFT JOIN usrChild AS Region ON Customer.cusRegion_usrcID = Region.usrcID WHERE cusIsActive = " & ClsValueParser.BooleanValue(True)
                Case 5
                    If CallingFrm = "My" Then
                        If wl_ShowCustomer = 9 Then
                            ls_Query = "SELECT Customer.cusID, Customer.cusName, Customer.cusContactPerson, Region.usrcName, Customer.cusAddress FROM Customer LEFT JOIN usrChild AS Region ON Customer.cusRegion_usrcID = Region.usrcID WHERE cusIsActive = " & ClsValueParser.BooleanValue(True)
                        ElseIf wl_ShowCustomer = 10 Then
                            ls_Query = " SELECT Distinct Customer.cusID, Customer.cusName, Customer.cusContactPerson, Region.usrcName, Customer.cusAddress  FROM Enquiry enq INNER JOIN Customer ON Customer.cusID=enq.cusID  LEFT JOIN usrChild AS Region ON Customer.cusRegion_usrcID = Region.usrcID  WHERE Customer.cusIsActive = " & ClsValueParser.BooleanValue(True) & " AND empID= " & ObjectForm.gl_EmpID
                        End If
                    ElseIf CallingFrm = "Coordinator" Or CallingFrm = "Team" Or CallingFrm = "Organization" Then
                        ls_Query = "SELECT Customer.cusID, Customer.cusName, Customer.cusContactPerson, Region.usrcName, Customer.cusAddress FROM Customer LEFT JOIN usrChild AS Region ON Customer.cusRegion_usrcID = Region.usrcID WHERE cusIsActive = " & ClsValueParser.BooleanValue(True)
                    End If
            End Select
            lo_Condition.BaseQuery = ls_Query & " "
            If txtSearchCustomer.Text <> "" Then
                ' BasCommon.HasSpecialChr gates the text first. On rejection, the error provider
                ' marks the box with the listed characters and the grid is not requeried.
                If BasCommon.HasSpecialChr(txtSearchCustomer.Text) Then
                    errProvider.SetError(txtSearchCustomer, "A search string cannot contain any of the following characters:" & vbCrLf & "',*,[,]")
                    Exit Sub
                End If
                errProvider.SetError(txtSearchCustomer, "")
                ' Single quotes are doubled before the value reaches the condition builder, the
                ' usual SQL string-literal escape. For example, O'Neil becomes O''Neil.
                lo_Condition.Add("Customer.cusName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchCustomer.Text.Replace("'", "''"), Nothing, True)
            Else
                errProvider.SetError(txtSearchCustomer, "")
            End If
            ls_Query = lo_Condition.GetQuery()
            ls_Query &= "  ORDER BY Customer.cusName Asc"
            grdCustomer.DataSource = clsDataStore.Access.FillStatement(ls_Query)
            ' ClearSelection leaves no row highlighted after the rebind, but dt_CusName still
            ' holds the previously clicked customer until another row is clicked.
            grdCustomer.ClearSelection()
            errProvider.SetError(grdCustomer, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Applies the select-all box to every contact row's "Select" cell. An indeterminate state
    ''' changes nothing. Rows loaded later by a new customer click are not ticked automatically.
    ''' </summary>
    Private Sub chkSelectAllContact_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSelectAllContact.CheckedChanged
        Me.Cursor = Cursors.WaitCursor
        Dim lo_Row As DataGridViewRow
        Try
            If chkSelectAllContact.CheckState = CheckState.Checked Then
                For Each lo_Row In grdCustomerContact.Rows
                    lo_Row.Cells("Select").Value = True
                Next
            End If
            If chkSelectAllContact.CheckState = CheckState.Unchecked Then
                For Each lo_Row In grdCustomerContact.Rows
                    lo_Row.Cells("Select").Value = False
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnShowSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowSearch.Click
        Try
            wp_ShowSearch()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Toggles the floating search panel. On opening, it expands the panel and places it 500 pixels
    ''' left of the toolstrip's right edge and 10 pixels below its top, then focuses the
    ''' customer-name box.
    ''' </summary>
    Private Sub wp_ShowSearch()
        Try
            If Not SearchBox.Visible Then
                SearchBox.Visible = True
                SearchBox.Expanded = True
                SearchBox.Location = New Point(TlStrip.Right - 500, TlStrip.Top + 10)
                txtSCustName.Focus()
            Else
                SearchBox.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Stores where inside SearchBox the left button went down. SearchBox_MouseMove measures drag
    ''' distance from this point.
    ''' </summary>
    Private Sub SearchBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SearchBox.MouseDown
        Try
            If e.Button = MouseButtons.Left Then wl_mloc = e.Location
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' e.Location is relative to the panel, which moves with the mouse, so the offset is always
    ''' taken from the original grab point. For example, grabbed at (20,10), a move reported at
    ''' (25,12) shifts the panel by (5,2). After that move, the same spot reads (20,10) again.
    ''' </summary>
    Private Sub SearchBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SearchBox.MouseMove
        Try
            If e.Button = MouseButtons.Left Then
                SearchBox.Location += CType(e.Location - CType(wl_mloc, Size), Size)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the lookup-field selector: (none), Customer Type, Region and Team, with IDs 0–3. The
    ''' columns are added without a type, so they are String columns and SelectedValue is "0" to
    ''' "3". The integer comparisons in the handlers depend on VB's late-bound conversion. Editions
    ''' 2, 3, 4 and 7 pass 3 to gp_RemoveRow_SearchCombo; other editions keep the full list.
    ''' </summary>
    Private Sub wp_FillSearchCombo()
        Me.Cursor = Cursors.WaitCursor
        Dim lo_Row As DataRow
        Dim lo_Table As New DataTable
        Try
            lo_Table.Columns.Add().ColumnName = "ID"
            lo_Table.Columns.Add().ColumnName = "SearchByCombo"
            lo_Row = lo_Table.NewRow()
            lo_Row("ID") = 0
            lo_Row("SearchByCombo") = "(none)"
            lo_Table.Rows.Add(lo_Row)
            lo_Row = Nothing
            lo_Row = lo_Table.NewRow()
            lo_Row("ID") = 1
            lo_Row("SearchByCombo") = "Customer Type"
            lo_Table.Rows.Add(lo_Row)
            lo_Row = Nothing
            lo_Row = lo_Table.NewRow()
            lo_Row("ID") = 2
            lo_Row("SearchByCombo") = "Region"
            lo_Table.Rows.Add(lo_Row)
            lo_Row = Nothing
            lo_Row = lo_Table.NewRow()
            lo_Row("ID") = 3
            lo_Row("SearchByCombo") = "Team"
            lo_Table.Rows.Add(lo_Row)
            lo_Row = Nothing
            ' Sorting the view and copying it with ToTable gives the combo an alphabetic list
            ' whose IDs no longer have to follow row order. The handlers read SelectedValue, not
            ' the index.
            lo_Table.DefaultView.Sort = "SearchByCombo ASC"
            lo_Table = lo_Table.DefaultView.ToTable()
            Select Case modLogin.lg_Edition
                Case 2
                    BasCommon.gp_RemoveRow_SearchCombo(lo_Table, 3)
                Case 3
                    BasCommon.gp_RemoveRow_SearchCombo(lo_Table, 3)
                Case 4
                    BasCommon.gp_RemoveRow_SearchCombo(lo_Table, 3)
                Case 7
                    BasCommon.gp_RemoveRow_SearchCombo(lo_Table, 3)
            End Select
            cboSearchCombo.DataSource = lo_Table
            cboSearchCombo.ValueMember = "ID"
            cboSearchCombo.DisplayMember = "SearchByCombo"
            ' No option is preselected, so cboSearchCombo_SelectionChangeCommitted has not yet
            ' filled or enabled the value combo.
            cboSearchCombo.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Builds the text-field selector with IDs 0–9. wp_CustomerSearch maps each ID to a Customer
    ''' column: 1 contact person, 2 address, 3 telephone, 4 mobile, 5 fax, 6 email, 7 website, 8
    ''' tax, 9 remarks. After the alphabetic sort, "Address" (ID 2) is listed above "Contact Person"
    ''' (ID 1), which is why only SelectedValue is used. Editions 1–3 pass 4, 5, 7 and 8 to
    ''' gp_RemoveRow_SearchCombo; editions 4, 5 and 7 pass only 5.
    ''' </summary>
    Private Sub wp_FillSearchText()
        Me.Cursor = Cursors.WaitCursor
        Dim lo_Row As DataRow
        Dim lo_Table As New DataTable
        Try
            lo_Table.Columns.Add().ColumnName = "ID"
            lo_Table.Columns.Add().ColumnName = "SearchByText"
            lo_Row = lo_Table.NewRow()
            lo_Row("ID") = 0
            lo_Row("SearchByText") = "(none)"
            lo_Table.Rows.Add(lo_Row)
            lo_Row = Nothing
            lo_Row = lo_Table.NewRow()
            lo_Row("ID") = 1
            lo_Row("SearchByText") = "Contact Person"
            lo_Table.Rows.Add(lo_Row)
            lo_Row = Nothing
            lo_Row = lo_Table.NewRow()
            lo_Row("ID") = 2
            lo_Row("SearchByText") = "Address"
            lo_Table.Rows.Add(lo_Row)
            lo_Row = Nothing
            lo_Row = lo_Table.NewRow()
            lo_Row("ID") = 3
            lo_Row("SearchByText") = "Telephone"
            lo_Table.Rows.Add(lo_Row)
            lo_Row = Nothing
            lo_Row = lo_Table.NewRow()
            lo_Row("ID") = 4
            lo_Row("SearchByText") = "Mobile"
            lo_Table.Rows.Add(lo_Row)
            lo_Row = Nothing
            lo_Row = lo_Table.NewRow()
            lo_Row("ID") = 5
            lo_Row("SearchByText") = "Fax"
            lo_Table.Rows.Add(lo_Row)
            lo_Row = Nothing
            lo_Row = lo_Table.NewRow()
            lo_Row("ID") = 6
            lo_Row("SearchByText") = "Email"
            lo_Table.Rows.Add(lo_Row)
            lo_Row = Nothing
            lo_Row = lo_Table.NewRow()
            lo_Row("ID") = 7
            lo_Row("SearchByText") = "Website"
            lo_Table.Rows.Add(lo_Row)
            lo_Row = Nothing
            lo_Row = lo_Table.NewRow()
            lo_Row("ID") = 8
            lo_Row("SearchByText") = "Tax No."
            lo_Table.Rows.Add(lo_Row)
            lo_Row = Nothing
            lo_Row = lo_Table.NewRow()
            lo_Row("ID") = 9
            lo_Row("SearchByText") = "Notes"
            lo_Table.Rows.Add(lo_Row)
            lo_Row = Nothing
            lo_Table.DefaultView.Sort = "SearchByText ASC"
            lo_Table = lo_Table.DefaultView.ToTable()
            Select Case modLogin.lg_Edition
                Case 1
                    BasCommon.gp_RemoveRow_SearchCombo(lo_Table, 4)
                    BasCommon.gp_RemoveRow_SearchCombo(lo_Table, 5)
                    BasCommon.gp_RemoveRow_SearchCombo(lo_Table, 7)
                    BasCommon.gp_RemoveRow_SearchCombo(lo_Table, 8)
                Case 2
                    BasCommon.gp_RemoveRow_SearchCombo(lo_Table, 4)
                    BasCommon.gp_RemoveRow_SearchCombo(lo_Table, 5)
                    BasCommon.gp_RemoveRow_SearchCombo(lo_Table, 7)
                    BasCommon.gp_RemoveRow_SearchCombo(lo_Table, 8)
                Case 3
                    BasCommon.gp_RemoveRow_SearchCombo(lo_Table, 4)
                    BasCommon.gp_RemoveRow_SearchCombo(lo_Table, 5)
                    BasCommon.gp_RemoveRow_SearchCombo(lo_Table, 7)
                    BasCommon.gp_RemoveRow_SearchCombo(lo_Table, 8)
                Case 4
                    BasCommon.gp_RemoveRow_SearchCombo(lo_Table, 5)
                Case 7
                    BasCommon.gp_RemoveRow_SearchCombo(lo_Table, 5)
                Case 5
                    BasCommon.gp_RemoveRow_SearchCombo(lo_Table, 5)
            End Select
            cboSearchText.DataSource = lo_Table
            cboSearchText.ValueMember = "ID"
            cboSearchText.DisplayMember = "SearchByText"
            cboSearchText.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Picking (none) disables the value combo and clears its selection, so SelectedValue becomes
    ''' Nothing and wp_CustomerSearch adds no lookup condition. Any other pick enables it and
    ''' reloads its list, replacing the previous DataSource. The second Select fills the list
    ''' matching IDs 1, 2 and 3.
    ''' </summary>
    Private Sub cboSearchCombo_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSearchCombo.SelectionChangeCommitted
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case cboSearchCombo.SelectedValue
                Case 0
                    cboSearchValue.Enabled = False
                    cboSearchValue.SelectedIndex = -1
                Case Else
                    cboSearchValue.Enabled = True
            End Select
            Select Case cboSearchCombo.SelectedValue
                Case 1
                    wp_FillSearch_CustomerType_Combo()
                Case 2
                    wp_FillSearch_Region_Combo()
                Case 3
                    wp_Fill_SearchCombo_Team()
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Loads active usrChild rows whose usrpID is 1, sorted by name. The value member usrcID is
    ''' compared with cusType_usrcID when the lookup field ID is 1. SelectedIndex -1 means the user
    ''' must still pick a value before it filters anything.
    ''' </summary>
    Private Sub wp_FillSearch_CustomerType_Combo()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_Query As String = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & 1 & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & "  ORDER BY usrcName"
            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_Query)
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.DisplayMember = "usrcName"
            cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Loads active usrChild rows whose usrpID is 8. The chosen usrcID is compared with
    ''' cusRegion_usrcID when the lookup field ID is 2.
    ''' </summary>
    Private Sub wp_FillSearch_Region_Combo()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_Query As String = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & 8 & " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & "  ORDER BY usrcName"
            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_Query)
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.DisplayMember = "usrcName"
            cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Loads active teams. The chosen tID is compared with Customer.tID when the lookup field ID is
    ''' 3.
    ''' </summary>
    Private Sub wp_Fill_SearchCombo_Team()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_Query As String = "SELECT tID, tName FROM Team WHERE tIsActive = " & ClsValueParser.BooleanValue(True) & "  ORDER BY tName"
            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_Query)
            cboSearchValue.ValueMember = "tID"
            cboSearchValue.DisplayMember = "tName"
            cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Choosing (none) disables, greys and empties the value box. An empty box makes
    ''' wp_CustomerSearch skip the text condition, so a stale value cannot keep filtering.
    ''' </summary>
    Private Sub cboSearchText_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSearchText.SelectionChangeCommitted
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case cboSearchText.SelectedValue
                Case 0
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

    Private Sub btnSearchClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearchClose.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            SearchBox.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Filtered panel search. It then switches to the Customer tab so the results are in view.
    ''' wp_CustomerSearch resets the cursor in its own Finally block, so only the error path resets
    ''' it here.
    ''' </summary>
    Private Sub btnSearch1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch1.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_CustomerSearch(False)
            utcEnquiryCustomer.Tabs("Customer").Selected = True
            If modLogin.lg_Edition = 5 Then wp_TotalCount()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Same as btnSearch1_Click, but showAll skips every filter, relisting all customers allowed by
    ''' the edition's base query.
    ''' </summary>
    Private Sub btnSearchAll1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearchAll1.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_CustomerSearch(True)
            utcEnquiryCustomer.Tabs("Customer").Selected = True
            If modLogin.lg_Edition = 5 Then wp_TotalCount()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Rebuilds the customer grid from the edition's base query plus up to three conditions: name
    ''' contains txtSCustName, the chosen text field contains txtSearchValue, and the chosen lookup
    ''' column equals cboSearchValue. For example, name "ab", field Mobile, value "98" and Region 12
    ''' give cusName contains ab, Customer.cusMobileNo contains 98, and cusRegion_usrcID = 12. A
    ''' rejected string exits before querying. The Finally block still resets the cursor.
    ''' </summary>
    Private Sub wp_CustomerSearch(Optional ByVal showAll As Boolean = False)
        Me.Cursor = Cursors.WaitCursor
        Dim lo_Condition As ClsConditionBuilder
        Dim ls_Query As String = ""
        lo_Condition = New ClsConditionBuilder
        Try
            Select Case modLogin.lg_Edition
                Case 3, 4, 7
                    ls_Query = "SELECT Customer.cusID, Customer.cusName, Customer.cusContactPerson, Region.usrcName, Customer.cusAddress FROM Customer LEFT JOIN usrChild AS Region ON Customer.cusRegion_usrcID = Region.usrcID WHERE cusIsActive = " & ClsValueParser.BooleanValue(True)
                Case 5
                    If CallingFrm = "My" Then
                        If wl_ShowCustomer = 9 Then
                            ls_Query = "SELECT Customer.cusID, Customer.cusName, Customer.cusContactPerson, Region.usrcName, Customer.cusAddress FROM Customer LEFT JOIN usrChild AS Region ON Customer.cusRegion_usrcID = Region.usrcID WHERE cusIsActive = " & ClsValueParser.BooleanValue(True)
                        ElseIf wl_ShowCustomer = 10 Then
                            ls_Query = " SELECT Distinct Customer.cusID, Customer.cusName, Customer.cusContactPerson, Region.usrcName, Customer.cusAddress  FROM Enquiry enq INNER JOIN Customer ON Customer.cusID=enq.cusID  LEFT JOIN usrChild AS Region ON Customer.cusRegion_usrcID = Region.usrcID  WHERE Customer.cusIsActive = " & ClsValueParser.BooleanValue(True) & " AND empID= " & ObjectForm.gl_EmpID
                        End If
                    ElseIf CallingFrm = "Coordinator" Or CallingFrm = "Team" Or CallingFrm = "Organization" Then
                        ls_Query = "SELECT Customer.cusID, Customer.cusName, Customer.cusContactPerson, Region.usrcName, Customer.cusAddress FROM Customer LEFT JOIN usrChild AS Region ON Customer.cusRegion_usrcID = Region.usrcID WHERE cusIsActive = " & ClsValueParser.BooleanValue(True)
                    End If
            End Select
            lo_Condition.BaseQuery = ls_Query & " "
            ' With showAll set, every box and combo is ignored even if it holds text, so the base
            ' query runs alone.
            If Not showAll Then
                If txtSCustName.Text <> "" Then
                    If BasCommon.HasSpecialChr(txtSCustName.Text) Then
                        errProvider.SetError(txtSCustName, "A search string cannot contain any of the following characters:" & vbCrLf & "',*,[,]")
                        Exit Sub
                    End If
                    errProvider.SetError(txtSCustName, "")
                    lo_Condition.Add("cusName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSCustName.Text.Replace("'", "''"), Nothing, True)
                Else
                    errProvider.SetError(txtSCustName, "")
                End If
                If txtSearchValue.Text <> "" Then
                    If BasCommon.HasSpecialChr(txtSearchValue.Text) Then
                        errProvider.SetError(txtSearchValue, "A search string cannot contain any of the following characters:" & vbCrLf & "',*,[,]")
                        Exit Sub
                    End If
                    errProvider.SetError(txtSearchValue, "")
                    ' A text value with no field chosen, or with (none), matches no case, so the
                    ' typed value adds no condition.
                    Select Case cboSearchText.SelectedValue
                        Case 1
                            lo_Condition.Add("Customer.cusContactPerson", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        Case 2
                            lo_Condition.Add("Customer.cusAddress", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        Case 3
                            lo_Condition.Add("Customer.cusTelNo", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        Case 4
                            lo_Condition.Add("Customer.cusMobileNo", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        Case 5
                            lo_Condition.Add("Customer.cusFaxNo", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        Case 6
                            lo_Condition.Add("Customer.cusEmail", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        Case 7
                            lo_Condition.Add("Customer.cusWebsite", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        Case 8
                            lo_Condition.Add("Customer.cusTax", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        Case 9
                            lo_Condition.Add("Customer.cusRemarks", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                    End Select
                End If
                ' A lookup field chosen without a value leaves SelectedValue as Nothing, so the
                ' lookup condition is added only once a value is picked.
                If Not IsNothing(cboSearchValue.SelectedValue) Then
                    Select Case cboSearchCombo.SelectedValue
                        Case 1
                            lo_Condition.Add("cusType_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                        Case 2
                            lo_Condition.Add("cusRegion_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                        Case 3
                            lo_Condition.Add("Customer.tID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                    End Select
                End If
            End If
            ls_Query = lo_Condition.GetQuery()
            ' Orders by CusName with the default ascending direction, matching the other list
            ' queries.
            ls_Query &= " ORDER BY CusName"
            grdCustomer.DataSource = clsDataStore.Access.FillStatement(ls_Query)
            grdCustomer.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            ls_Query = Nothing
            lo_Condition = Nothing
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' Writes row counts into the tab captions. For example, 42 customer rows give "Customer (42)".
    ''' Only edition 5 calls it, after load, row clicks and panel searches; the name-only wp_Search
    ''' does not refresh the counts.
    ''' </summary>
    Private Sub wp_TotalCount()
        Me.Cursor = Cursors.WaitCursor
        Try
            utcEnquiryCustomer.Tabs("Customer").Text = "Customer (" & grdCustomer.RowCount & ")"
            utcEnquiryCustomer.Tabs("cusContacts").Text = "Contacts (" & grdCustomerContact.RowCount & ")"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
