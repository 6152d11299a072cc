' Validates the customer form before a save and fits the form's controls to the current edition.
' wf_Isvalid first applies a cap on the number of records when lg_LicenseType is 1 and lg_Edition
' is not 1. It then checks the name, duplicate names, mobile separators and email. Each failing
' field is flagged through errProvider, and the CustomerDetails tab is selected.
' wp_SetRemarkLength and wp_SetControlEdition both branch on lg_Edition: the first sizes the
' remarks box and its counter, the second hides and repositions controls. Each of the two shows
' the wait cursor and restores the arrow after its Try block.
Partial Public Class frmCustomer
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "All Function/Procedure"

#Region "Validate Function"
    ''' <summary>
    ''' Every field check after the record cap runs, so all failing fields are marked in one pass.
    ''' The result is True only if none of them set it to False.
    ''' </summary>
    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Try
            wf_Isvalid = True
            ' Compares the row count of the Customer table with log_DataLock. For example, with
            ' log_DataLock at 50 and 50 rows stored, the save is refused.
            If (lg_LicenseType = 1) And (lg_Edition <> 1) Then
                Dim s_cn As String
                Dim l_trans As Long

                s_cn = "SELECT COUNT(*) FROM Customer"
                l_trans = clsDataStore.Access.GetSingleValue(s_cn)
                If l_trans >= log_DataLock Then
                    ' l_trans is reused here to hold the user's Yes/No answer instead of the row
                    ' count.
                    l_trans = MsgBox("You have reached the maximum limit of " & log_DataLock & " trial entries." & vbCrLf & "If you wish to purchase the product, kindly mail us at sales@vendor.example" & vbCrLf & vbCrLf & "Do you wish to mail us now ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical, "QuotationTracker")
                    If l_trans = MsgBoxResult.Yes Then
                        ' The mail subject is built from Product_Edition, and the link is passed
                        ' to gp_ProcessInfo under a wait cursor.
                        Dim s_link As String = "mailto:sales@vendor.example?" & "subject=Interested to buy SalesTracker " & Product_Edition & " Edition"
                        Me.Cursor = Cursors.WaitCursor
                        gp_ProcessInfo(s_link)
                        Me.Cursor = Cursors.Arrow
                    End If
                    ' The save is refused whichever button is pressed. Exit Function skips the
                    ' field checks, so no field errors appear.
                    wf_Isvalid = False
                    Exit Function
                End If
            End If

            ' Trim makes a name of only spaces count as empty.
            If Trim(txtCusName.Text) = "" Then
                wf_Isvalid = False
                errProvider.SetError(txtCusName, "Please enter a Customer Name")
                utcCustomer.Tabs("CustomerDetails").Selected = True
                txtCusName.Focus()
            Else
                errProvider.SetError(txtCusName, "")
            End If

            ' The duplicate lookup runs only for a non-empty name, so it cannot clear the
            ' empty-name error set above. Any non-zero result from wf_DuplicateName counts as a
            ' duplicate.
            If Not Trim(txtCusName.Text) = "" Then
                If Not wf_DuplicateName() = 0 Then
                    wf_Isvalid = False
                    errProvider.SetError(txtCusName, "Duplicate Customer")
                    utcCustomer.Tabs("CustomerDetails").Selected = True
                    txtCusName.Focus()
                Else
                    errProvider.SetError(txtCusName, "")
                End If
            End If


            ''''Mobile Seperator Validation
            If wf_CheckSpecialChar(txtCusMobileNo.Text, False) Then
                wf_Isvalid = False
                errProvider.SetError(txtCusMobileNo, "Mobile number should be sperated by , and ;")
                txtCusMobileNo.Focus()
                utcCustomer.Tabs("CustomerDetails").Selected = True
            Else
                errProvider.SetError(txtCusMobileNo, "")
            End If

            ' The error is cleared first because only the failure branches below set it. An empty
            ' email passes.
            errProvider.SetError(txtCusEmail, "")
            If Not Trim(txtCusEmail.Text) = "" Then
                ' The separator format is checked first, and IsValidEmail runs only when the
                ' separators pass.
                If (ClsValidation.IsVaildEmailSeperator(txtCusEmail.Text) = True) Then
                    If Not (ClsValidation.IsValidEmail(txtCusEmail.Text)) Then
                        wf_Isvalid = False
                        errProvider.SetError(txtCusEmail, "Please enter valid email Id")
                        utcCustomer.Tabs("CustomerDetails").Selected = True
                    End If
                Else
                    wf_Isvalid = False
                    errProvider.SetError(txtCusEmail, "Email ID should be seperator by ,and ;")
                End If
            End If

            If Not wf_Isvalid Then
                wf_Isvalid = False
                Exit Function
            End If
            wf_Isvalid = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Function

#End Region

#Region "Procedures"

    ''' <summary>
    ''' Sets the remarks limit by edition: editions 3 and 4 get 250, edition 7 gets 500 and edition
    ''' 5 gets 1000. Any other edition keeps the MaxLength already on txtRemarks.
    ''' </summary>
    Private Sub wp_SetRemarkLength()
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case lg_Edition
                Case 3
                    txtRemarks.MaxLength = 250
                Case 4
                    txtRemarks.MaxLength = 250
                Case 7
                    txtRemarks.MaxLength = 500
                Case 5
                    txtRemarks.MaxLength = 1000
                Case Else
            End Select
            ' The counter reads current length over limit, e.g. "12/250" for 12 characters in
            ' edition 3.
            lblNotesCount.Text = txtRemarks.Text.Length & "/" & txtRemarks.MaxLength
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' The cursor is reset outside the Try, so it returns to the arrow even after an error
        ' message.
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Edition 5 and any unlisted edition leave every control as it is. Editions 4 and 7 get the
    ''' same changes.
    ''' </summary>
    Private Sub wp_SetControlEdition()
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case lg_Edition
                Case 1
                    chkIsActive.Visible = False
                    utcCustomer.VisibleTabs("CustomerContact").Visible = False
                    lblSearchCombo.Visible = False
                    cboSearchCombo.Visible = False
                    cboSearchValue.Visible = False
                    lblSearchText.Visible = False
                    cboSearchText.Visible = False
                    txtSearchValue.Visible = False
                    lblTeam.Visible = False
                    cboTeam.Visible = False
                    ' With the other search fields hidden, the name search and its buttons are
                    ' moved and the search box is narrowed to 301.
                    Label8.Location = New Point(20, 11)
                    txtSCustName.Location = New Point(88, 8)
                    txtSCustName.Size = New Size(192, 23)
                    btnSearch1.Location = New Point(121, 45)
                    btnSearchAll1.Location = New Point(205, 45)
                    SearchBox.Width = 301
                    ' The Height is assigned while the box is expanded, and the box is then
                    ' collapsed so the form opens with it closed.
                    SearchBox.Expanded = True
                    SearchBox.Height = 115
                    SearchBox.Expanded = False
                Case 3
                    utcCustomer.VisibleTabs("CustomerContact").Visible = False
                    lblSearchCombo.Visible = False
                    cboSearchCombo.Visible = False
                    cboSearchValue.Visible = False
                    lblMobileNo.Visible = False
                    txtCusMobileNo.Visible = False
                    lblFaxno.Visible = False
                    txtFaxNo.Visible = False
                    lblWebSite.Visible = False
                    txtCusWebsite.Visible = False
                    btnWww.Visible = False
                    lblCustomerType.Visible = False
                    cboCustomerType.Visible = False
                    btnAddCustomerType.Visible = False
                    btnRefreshCustType.Visible = False
                    lblRegion.Visible = False
                    cboRegion.Visible = False
                    btnAddRegion.Visible = False
                    btnRefreshRegion.Visible = False
                    lblTeam.Visible = False
                    cboTeam.Visible = False
                    btnAddTeam.Visible = False
                    btnRefreshTeam.Visible = False
                    lblTax.Visible = False
                    txtTax.Visible = False
                    ' Email, its button and the active checkbox move up into the rows freed by the
                    ' hidden fields.
                    lblEmail.Location = New Point(23, 207)
                    txtCusEmail.Location = New Point(141, 203)
                    btnEmail.Location = New Point(421, 207)
                    chkIsActive.Location = New Point(23, 257)
                    chkIsActive.Width = 131
                    ' The search box gets the same expand, size and collapse sequence as edition
                    ' 1, with a height of 172.
                    btnSearch1.Location = New Point(333, 90)
                    btnSearchAll1.Location = New Point(22, 90)
                    SearchBox.Expanded = True
                    SearchBox.Height = 172
                    SearchBox.Expanded = False
                Case 4
                    utcCustomer.VisibleTabs("CustomerContact").Visible = False
                    lblTeam.Visible = False
                    cboTeam.Visible = False
                    btnRefreshTeam.Visible = False
                    btnAddTeam.Visible = False
                    chkIsActive.Location = New Point(490, 200)
                Case 7
                    utcCustomer.VisibleTabs("CustomerContact").Visible = False
                    lblTeam.Visible = False
                    cboTeam.Visible = False
                    btnRefreshTeam.Visible = False
                    btnAddTeam.Visible = False
                    chkIsActive.Location = New Point(490, 200)
                Case 5
            End Select
            ' lblCusTrial is touched only for license type 1, under the same edition test as the
            ' record cap in wf_Isvalid. For other license types it keeps its current visibility.
            If lg_LicenseType = 1 Then
                If (lg_Edition = 1) Then
                    lblCusTrial.Visible = False
                Else
                    lblCusTrial.Visible = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#End Region

End Class
