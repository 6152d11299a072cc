' Sets up the quotation form's team and creator combos, and handles its save, delete, close, grid
' selection, tax dialog, search and keyboard shortcuts. Combo setup branches on the edition and on
' CallingMenu, and uses wl_Title_TeamID and wl_Title_empID to decide which values are preselected
' and locked. Saving passes a trial entry limit and validation, then picks add or edit by whether
' wl_qhID is zero, and ends by refreshing with wp_Fill and resetting with wp_New(0). Clicking a
' grid row loads that quotation's ID into wl_qhID, which save and delete then read; closing the
' form sets it back to zero. Most handlers catch any exception and show its message in a critical
' box titled QuotationTracker.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Microsoft.Office.Interop
Imports ZipHelper
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing

Partial Public Class frmQuotation
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' In the ProjectManagement edition, fills and locks the team and creator combos according to
    ''' the calling menu; a team ID of -1 means no team is fixed, so the team combo stays editable,
    ''' while any other ID is preselected and locked. Other editions touch only the creator combo.
    ''' </summary>
    Private Sub wp_Fill_combo_Team_Common()
        Try
            If lg_Edition = EditionList.ProjectManagement Then
                Select Case CallingMenu
                    ' My menu lists the user's own teams, and the creator is always the title
                    ' employee and cannot be changed.
                    Case CallingMenuList.My
                        wp_Fill_My_team()
                        If wl_Title_TeamID = -1 Then
                            cboTeam.Enabled = True
                        Else
                            cboTeam.SelectedValue = wl_Title_TeamID
                            cboTeam.Enabled = False
                        End If
                        cboCreatedBy.SelectedValue = wl_Title_empID
                        cboCreatedBy.Enabled = False
                    ' Same as My, except that the team list comes from wp_Fill_Coordinator_team,
                    ' which also includes teams the employee owns.
                    Case CallingMenuList.Coordinator
                        wp_Fill_Coordinator_team()
                        If wl_Title_TeamID = -1 Then
                            cboTeam.Enabled = True
                        Else
                            cboTeam.SelectedValue = wl_Title_TeamID
                            cboTeam.Enabled = False
                        End If
                        cboCreatedBy.SelectedValue = wl_Title_empID
                        cboCreatedBy.Enabled = False
                    ' The team is always locked here; an employee ID of 0 leaves the creator open
                    ' for choosing among that team's employees, while any other ID fixes it.
                    Case CallingMenuList.Team
                        wp_Fill_Combo_Employee_By_TeamID_Team(wl_Title_TeamID)
                        cboTeam.SelectedValue = wl_Title_TeamID
                        cboTeam.Enabled = False
                        If wl_Title_empID = 0 Then
                            cboCreatedBy.Enabled = True
                            cboCreatedBy.SelectedIndex = -1
                        Else
                            cboCreatedBy.SelectedValue = wl_Title_empID
                            cboCreatedBy.Enabled = False
                        End If
                    Case CallingMenuList.Organization
                        ' Both -1 means nothing is fixed: the full team list and a blank employee
                        ' list are loaded, and both combos are editable with nothing selected.
                        If wl_Title_TeamID = -1 And wl_Title_empID = -1 Then
                            wp_Fill_Combo_Team()
                            cboTeam.Enabled = True
                            cboTeam.SelectedIndex = -1
                            cboCreatedBy.SelectedIndex = -1
                            wp_Fill_Combo_Employee_Blank()
                            cboCreatedBy.Enabled = True
                            cboCreatedBy.SelectedIndex = -1

                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID = 0 Then
                            wp_Fill_Combo_Team()
                            cboTeam.SelectedValue = wl_Title_TeamID
                            wp_Fill_Combo_Employee_By_TeamID_Org(wl_Title_TeamID)
                            cboTeam.Enabled = False
                            cboCreatedBy.Enabled = True
                            cboCreatedBy.SelectedIndex = -1
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID >= 0 Then
                            wp_Fill_Combo_Team()
                            cboTeam.SelectedValue = wl_Title_TeamID
                            cboTeam.Enabled = False
                            wp_Fill_Combo_Employee_By_TeamID_Org(wl_Title_TeamID)
                            cboCreatedBy.SelectedValue = wl_Title_empID
                            cboCreatedBy.Enabled = False

                        End If
                End Select
            Else
                ' Outside ProjectManagement, only the My menu fixes the creator; every other menu
                ' clears it and lets the user pick.
                If CallingMenu = CallingMenuList.My Then
                    cboCreatedBy.SelectedValue = wl_Title_empID
                    cboCreatedBy.Enabled = False
                Else
                    cboCreatedBy.Enabled = True
                    cboCreatedBy.SelectedIndex = -1
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Copies the stored header and thank-you notes into their text boxes, in the ProjectManagement
    ''' edition only; an empty note leaves its box empty.
    ''' </summary>
    Private Sub wp_set_Quotation_OnLoad()
        Try

            If lg_Edition = EditionList.ProjectManagement Then
                If wo_cpQuotationHeaderNote.pHeaderNote = "" Then
                    txtHeaderNote.Text = ""
                Else
                    txtHeaderNote.Text = wo_cpQuotationHeaderNote.pHeaderNote
                End If

                If wo_cpQuotationThankyouNote.pThankYouNote = "" Then
                    txtThankYouNote.Text = ""
                Else
                    txtThankYouNote.Text = wo_cpQuotationThankyouNote.pThankYouNote
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub wp_Fill_Coordinator_team()
        Try
            Dim ls_sql As String = ""
            Dim dt As DataTable

            ' Builds a UNION of active teams the title employee belongs to (through TeamEmployee)
            ' and active teams they own. Owned teams get an " (Owner)" suffix, so a team the
            ' employee both owns and belongs to differs by name and appears twice.
            dt = New DataTable
            'Fetches only active teams
            ls_sql = "SELECT t.tID,t.tName from Team t LEFT JOIN TeamEmployee temp ON temp.tID=t.tID " & _
                    "WHERE temp.empID=" & wl_Title_empID & " AND t.tIsActive= " & ClsValueParser.BooleanValue(True) & " "
            ls_sql = ls_sql & " UNION "
            ls_sql = ls_sql & " select t.tID, t.tName + " & "' (Owner)'" & " FROM Team as t LEFT JOIN Employee AS emp ON emp.empID=t.empID" & _
            " where t.empID=" & wl_Title_empID & " AND t.tIsActive= " & ClsValueParser.BooleanValue(True) & " "

            ' Adds a "- NO TEAM -" row with tID 0, so that having no team can be chosen like any
            ' other entry.
            If wb_Title_Employee_ShowNoTeam = True Then
                ls_sql = ls_sql & " UNION "
                ls_sql = ls_sql & "SELECT 0 AS tID, '- NO TEAM -' AS tName "
            End If

            dt = clsDataStore.Access.FillStatement(ls_sql)

            ' SelectedIndex -1 leaves nothing selected; callers such as wp_Fill_combo_Team_Common
            ' set SelectedValue afterwards.
            cboTeam.DataSource = dt
            cboTeam.ValueMember = "tID"
            cboTeam.DisplayMember = "tName"
            cboTeam.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            wp_Save()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Trial licences count every QuotationHeader row, not only this user's, and block the save
    ''' once the count reaches log_DataLock. For example, with a limit of 25 and 25 rows already
    ''' stored, the 26th save stops here.
    ''' </summary>
    Private Sub wp_Save()
        Try

            If lg_LicenseType = EditionType.TrialEntry Then

                Dim ls_SQL As String = "SELECT COUNT(*) FROM QuotationHeader "
                Dim iCountQuotaionHeader As Long
                iCountQuotaionHeader = clsDataStore.Access.GetSingleValue(ls_SQL)

                If iCountQuotaionHeader >= log_DataLock Then

                    Dim ll_ans As Long

                    ll_ans = MsgBox("You have reached the maximum limit of " & log_DataLock & " trial entries." & vbCrLf _
                                    & "If you wish to purchase kindly mail us at sales@vendor.example" & vbCrLf & vbCrLf _
                                    & "Do you wish to mail now", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "QuotationTracker")
                    ' Yes opens a prefilled mailto link through wp_ProcessInfo, with a wait cursor
                    ' while the shell starts it; either answer returns without saving.
                    If ll_ans = MsgBoxResult.Yes Then
                        Dim Processname As String = "mailto:sales@vendor.example?subject=Interested to buy QuotationTracker " & Product_Edition & " Edition"
                        Cursor = Cursors.WaitCursor
                        wp_ProcessInfo(Processname)
                        Cursor = Cursors.Arrow
                    End If
                    Exit Sub
                End If
            End If

            ' Only valid input is saved: wl_qhID 0 means a new quotation and goes to wp_Add, any
            ' other value goes to wp_Edit. The grid is then reloaded and the form reset for the
            ' next entry.
            If wf_Isvalid() = True Then
                If wl_qhID = 0 Then 'New Entry
                    wp_Add()
                Else
                    wp_Edit()
                End If
                wp_Fill()
                wp_New(0)
            Else
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub
    ''' <summary>
    ''' Launches the given name through the shell (UseShellExecute True), so a mailto link or a
    ''' document opens in its registered handler rather than needing an executable path.
    ''' </summary>
    Private Sub wp_ProcessInfo(ByVal ProcessName As String)
        Try
            Dim objProcess As New Process()
            Dim objStartInfo As New ProcessStartInfo()
            objStartInfo.FileName = ProcessName
            objStartInfo.UseShellExecute = True
            objStartInfo.WindowStyle = ProcessWindowStyle.Maximized
            objProcess.StartInfo = objStartInfo
            Process.Start(objStartInfo)
            objProcess.Dispose()
            objStartInfo = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            wp_Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Close raises FormClosing, which resets wl_qhID and clears this menu's ObjectForm reference.
    ''' </summary>
    Private Sub wp_Close()
        Try
            Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Acts only when the grid has rows. In ProjectManagement with no quotation loaded yet, it
    ''' refills the team and employee combos with their full lists first, so the record's values can
    ''' be selected. The form is then cleared, rights are applied, and the clicked row's qhID is
    ''' loaded.
    ''' </summary>
    Private Sub grdQuotation_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdQuotation.CellClick
        Try
            If grdQuotation.Rows.Count > 0 Then
                If lg_Edition = EditionList.ProjectManagement And wl_qhID = 0 Then
                    wp_Fill_Combo_Team()
                    wp_fill_CboEmployee()
                End If
                wp_Clear()
                wp_CheckRightsOnGridClick()

                wl_qhID = grdQuotation.CurrentRow.Cells("qhID").Value
                wp_RetrieveByID(wl_qhID)
            Else
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Opens the tax dialog only when there is at least one product row and the gross total text is
    ''' neither empty nor "0". The dialog receives the shared tax and product tables and the numeric
    ''' totals, where Val of an empty text gives 0.
    ''' </summary>
    Private Sub btnAddTax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddTax.Click
        Dim ofrm As New frmQuotTax
        Try
            If grdProducts.Rows.Count = 0 Then
                MsgBox("Please select the Product to calculate tax", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "QuotationTracker")
                errProvider.SetError(grdProducts, "Please select the Product to calculate tax")
                Exit Sub
            End If
            If txtGrossTotal.Text = "" Or txtGrossTotal.Text = "0" Then
                MsgBox("Gross Amount can not be 0," & vbCrLf & "Please enter a valid amount to calculate tax", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "QuotationTracker")
                errProvider.SetError(txtGrossTotal, "Gross Amount can not be 0")
                Exit Sub
            End If

            ofrm.staticid = 0
            ofrm.dtTax = wodt_Qtax
            ofrm.SetTotalAmt = Val(txtGrossTotal.Text)
            ofrm.SetBilledAmt = Val(txtBilledAmount.Text)
            ofrm.dtProdDetail = wodt_Qproducts
            ofrm.ShowDialog()

            ' Error marks are cleared only after the dialog closes; the early exits above leave
            ' their mark showing.
            errProvider.SetError(grdProducts, "")
            errProvider.SetError(txtGrossTotal, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            ' Finally also runs on the early Exit Sub paths, so the dialog created at the top is
            ' disposed on every path.
            ofrm.Dispose()
        End Try
    End Sub

    Private Sub btnTermConds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Sets the window title from the calling menu on each client size change; an unmatched menu
    ''' passes an empty title to gp_SetFormTitle.
    ''' </summary>
    Private Sub frmQuotationHeader_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        Cursor = Cursors.WaitCursor
        Dim ls_Title As String = ""
        Try

            Select Case CallingMenu
                Case CallingMenuList.My
                    ls_Title = "My Quotation"
                Case CallingMenuList.Coordinator
                    ls_Title = "Coordinator Quotation"
                Case CallingMenuList.Team
                    ls_Title = "Team Quotation"
                Case CallingMenuList.Organization
                    ls_Title = "Organization Quotation"
            End Select
            gp_SetFormTitle(Me, ls_Title)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Resets the loaded quotation ID and sets this menu's ObjectForm field to Nothing, so that
    ''' field no longer refers to the closing form.
    ''' </summary>
    Private Sub frmQuotation_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            wl_qhID = 0
            Select Case CallingMenu
                Case CallingMenuList.My
                    ObjectForm.ObjfrmMy_Quotation = Nothing
                Case CallingMenuList.Coordinator
                    ObjectForm.go_FrmQuotation_Coordinator = Nothing
                Case CallingMenuList.Team
                    ObjectForm.go_FrmQuotation_Team = Nothing
                Case CallingMenuList.Organization
                    ObjectForm.ObjfrmOrg_Quotation = Nothing
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub frmQuotation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Key value 27 (Keys.Escape) asks before closing.
            If e.KeyValue = 27 Then
                Dim ll_ans As Long
                ll_ans = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker")
                If ll_ans = MsgBoxResult.Yes Then wp_Close()
            End If

            ' Each Ctrl shortcut runs only when its button is both enabled and visible, so a
            ' shortcut is available exactly when the matching control is.
            If e.Control Then

                Select Case e.KeyData
                    Case Keys.Control Or Keys.N
                        If btnNew.Enabled And btnNew.Visible Then wp_New(0)
                    Case Keys.Control Or Keys.S
                        If btnSave.Enabled And btnSave.Visible Then wp_Save()
                    ' Ctrl+P can do both: print directly through wp_GetReport(True) and open the
                    ' print drop-down, if both controls are available.
                    Case Keys.Control Or Keys.P
                        If btnPrint.Enabled And btnPrint.Visible Then wp_GetReport(True)
                        If tsddbPrint.Enabled And tsddbPrint.Visible Then tsddbPrint.ShowDropDown()
                    Case Keys.Control Or Keys.F
                        If btnShowSearch.Enabled And btnShowSearch.Visible Then wp_ShowSearch()
                    Case Keys.Control Or Keys.M
                        If tsddbMore.Enabled And tsddbMore.Visible Then tsddbMore.ShowDropDown()
                    ' Ctrl with either the numeric keypad plus or the main keyboard plus opens the
                    ' add menu of the active tab, Products or Tax, just below its menu button.
                    Case Keys.Control Or Keys.Add, Keys.Control Or Keys.Oemplus
                        Dim stabKey As String
                        stabKey = utcQuotation.SelectedTab.Key
                        If stabKey = "Products" Then
                            If btnMnuProducts.Enabled And btnMnuProducts.Visible Then
                                cmsProducts.Show(btnMnuProducts, 10, 15)
                            End If
                        ElseIf stabKey = "Tax" Then
                            If btnMnuTax.Enabled And btnMnuTax.Visible Then
                                cmsTax.Show(btnMnuTax, 10, 15)
                            End If
                        End If
                End Select

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Loads one customer by ID into wl_cusID and the customer text boxes, turning NULL contact,
    ''' address or tax values into empty text. When no row matches, the fields and buttons are left
    ''' unchanged, but wl_cusID still takes the new ID.
    ''' </summary>
    Private Sub wp_RetrieveBy_Customer(ByVal cusID As Long)
        Dim dt As New DataTable
        Dim ls_cusAddress As String
        Dim ls_cusContactPerson As String
        Dim ls_cusName As String
        Dim ls_sql As String
        Try

            wl_cusID = cusID
            ls_sql = "SELECT cusID,cusName,cusContactPerson, cusAddress, cusTax FROM Customer WHERE cusID=" & wl_cusID
            dt = clsDataStore.Access.FillStatement(ls_sql)
            If dt.Rows.Count <> 0 Then
                ls_cusName = dt.Rows(0)("cusName")
                txtCusName.Text = ls_cusName
                If dt.Rows(0).IsNull("cusContactPerson") Then
                    ls_cusContactPerson = ""
                    txtContactPerson.Text = ""
                Else
                    ls_cusContactPerson = dt.Rows(0)("cusContactPerson")
                    txtContactPerson.Text = ls_cusContactPerson
                End If
                If dt.Rows(0).IsNull("cusAddress") Then
                    ls_cusAddress = ""
                    txtAddress.Text = ls_cusAddress
                Else
                    ls_cusAddress = dt.Rows(0)("cusAddress")
                    txtAddress.Text = ls_cusAddress
                End If
                If dt.Rows(0).IsNull("cusTax") Then
                    Dim Taxnumber As String = ""
                    txtTaxNumber.Text = Taxnumber
                Else
                    Dim Taxnumber As String = dt.Rows(0)("cusTax")
                    txtTaxNumber.Text = Taxnumber
                End If
                ' The customer button is shown with the customer name in its Tag, and the contract
                ' button is hidden.
                btnCustomer.Visible = True
                btnCustomer.Tag = dt.Rows(0)("cusName")
                btnContract.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            ls_sql = Nothing
            dt = Nothing
        End Try
    End Sub

    Private Sub cboCustomer_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCustomer.SelectionChangeCommitted
    End Sub
    ''' <summary>
    ''' Deleting needs a loaded quotation (wl_qhID above 0) and a Yes answer. wp_Delete runs only
    ''' when CanDeleteStatements accepts col; otherwise the message lists the product, tax and terms
    ''' tables.
    ''' </summary>
    Private Sub btnMainDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainDelete.Click
        Dim col As New Collection
        Try
            If wl_qhID > 0 Then
                If MessageBox.Show("Do you wish to delete selected Quotation ?", "About to Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    If clsDataStore.Access.CanDeleteStatements(col) = True Then
                        wp_Delete()
                        cboCustomer.Enabled = True
                    Else
                        MsgBox("Could not delete Quotation" & vbCrLf & _
                        " The Selected Quotation is used in either:" & vbCrLf & _
                        " - Quotation product " & vbCrLf & _
                        " - Quotation Tax " & vbCrLf & _
                        " - Quotation Terms ", MsgBoxStyle.Critical, "QuotationTracker")

                    End If
                End If
            Else
                MsgBox("Please select Quotation to delete", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "QuotationTracker")
                errProvider.SetError(grdQuotation, "Please select Quotation to delete")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Runs wp_Search(False) and relabels the list as filtered, with a wait cursor for the
    ''' duration.
    ''' </summary>
    Private Sub btnSerach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSerach.Click
        Cursor = Cursors.WaitCursor

        Try
            wp_Search(False)
            lblTrialentry.Text = "Filtered Quotations"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

End Class
