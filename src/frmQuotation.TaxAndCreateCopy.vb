' Handles the quotation form's lead and customer buttons, its tax grid actions and its "create
' copy" action. Adding, editing and deleting tax all change the shared wodt_Qtax table. Add and
' edit do this through a modal frmQuotTax dialog, and delete only flags a row. Each path then
' calls wp_CalculateTax, which rebuilds the tax and billed amounts from that table. In the Premium
' edition, add and delete also refresh wp_TotalCount. Create copy checks the lead status, resets
' wl_qhID to 0 and clears the record IDs in the product, tax and terms tables. It then locks,
' unlocks or refills the team and creator combos depending on CallingMenu and on whether the
' current team/employee pair is still active.
Imports GalbetiaKey
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing

Imports Infragistics.Win.UltraWinDock
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinToolbars
Imports ZipHelper

Partial Public Class frmQuotation
    Inherits System.Windows.Forms.Form
    Implements ITransaction


    ''' <summary>
    ''' Handles btnLeadOpen. Once the quotation has an ID (wl_qhID is not 0), the lead is locked and
    ''' only a warning is shown. Otherwise the lead dialog opens modally with the calling menu and
    ''' the title employee and team.
    ''' </summary>
    Private Sub btnContractOpen_Click(sender As System.Object, e As System.EventArgs) Handles btnLeadOpen.Click


        Me.Cursor = Cursors.WaitCursor

        Try
            Dim wl_sms As String
            If wl_qhID <> 0 Then
                wl_sms = ""
                wl_sms = "Cannot change the lead details." + vbCrLf + _
                    "As the quotation is already generated for the lead." + vbCrLf + _
                    "For more details contact your system admin or Galbetia."
                MsgBox(wl_sms, MsgBoxStyle.Exclamation, "QuotationTracker")
                ' Exit Try skips the dialog but still reaches the cursor reset at the end of the
                ' method.
                Exit Try
            End If

            Dim frmShowLead As New frmQuotationShowLead
            frmShowLead.CallingMenu = CallingMenu
            frmShowLead.pTitle_EmpID = wl_Title_empID
            frmShowLead.pTitle_TeamID = wl_Title_TeamID
            frmShowLead.ShowDialog()
            ' A form shown with ShowDialog is only hidden when it closes, so it is disposed here
            ' explicitly.
            frmShowLead.Dispose()
            If lg_Edition = eFileName.Premium Then
                Call wp_TotalCount()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' btnContract.Tag holds the linked lead number, and it is shown as it stands.
    ''' </summary>
    Private Sub btnContract_Click(sender As System.Object, e As System.EventArgs) Handles btnContract.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim wl_str As String
            wl_str = "This Quotation is link to Lead No: " & btnContract.Tag
            MsgBox(wl_str, MsgBoxStyle.Information, "QuotationTracker")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub btnAddCustomer_Click(sender As System.Object, e As System.EventArgs) Handles btnAddCustomer.Click

        Try
            Call wp_Add_Customer()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Customer linking is refused only when all three conditions hold: wl_ShowCustomer is 0, the
    ''' edition is Premium and the form was opened from the My menu. Because And does not
    ''' short-circuit, all three conditions are evaluated.
    ''' </summary>
    Private Sub wp_Add_Customer()
        Dim wl_frmCustomer As New frmQuotationCustomer

        Try

            If wl_ShowCustomer = 0 And lg_Edition = eFileName.Premium And Me.CallingMenu = CallingMenuList.My Then
                MsgBox("You do not have the rights to link customer" + vbCrLf + "For more details contact administrator", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If

            ' The dialog's choice is read from its CustomerID property after it closes.
            wl_frmCustomer.ShowDialog()

            ' A CustomerID of -1 (Detach) unlinks the customer and hides its button. 0 (Close) leaves
            ' the current link as it is. Any other value loads that customer and clears the error mark.
            Select Case wl_frmCustomer.CustomerID
                Case Is = -1
                    wl_cusID = 0
                    btnCustomer.Visible = False
                    btnCustomer.Tag = ""
                Case Is = 0
                Case Else
                    ' wp_RetrieveBy_Customer loads the chosen customer into the form. Clearing the
                    ' error mark on btnAddCustomer removes any earlier "customer required" style
                    ' marker.
                    Call wp_RetrieveBy_Customer(wl_frmCustomer.CustomerID)
                    errProvider.SetError(btnAddCustomer, "")
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            ' Finally also runs after the early Exit Sub above, so the dialog is disposed on every
            ' path.
            wl_frmCustomer.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' btnCustomer.Tag is the text set when a customer is linked, and detaching empties it. The
    ''' button is hidden in that case anyway.
    ''' </summary>
    Private Sub btnCustomer_Click(sender As System.Object, e As System.EventArgs) Handles btnCustomer.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim wl_str As String

            wl_str = "This Quotation is link to Customer: " & btnCustomer.Tag

            MsgBox(wl_str, MsgBoxStyle.Information, "QuotationTracker")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow


    End Sub

#Region "Quotation Type "
    ''' <summary>
    ''' Only one parameter window is kept, in ObjectForm.ObjFrmParameter. The first click creates it
    ''' as an MDI child of ow_Main and preselects the QuotationType category after Show. Later
    ''' clicks just focus the existing window.
    ''' </summary>
    Private Sub btnAddQuotTypeCombo_Click(sender As System.Object, e As System.EventArgs) Handles btnAddQuotTypeCombo.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(ObjectForm.ObjFrmParameter) Then
                ObjectForm.ObjFrmParameter = New frmParameter
                ObjectForm.ObjFrmParameter.MdiParent = ow_Main
                ObjectForm.ObjFrmParameter.Show()
                ObjectForm.ObjFrmParameter.cboParaType.SelectedValue = eUsrParent.QuotationType

            Else
                ObjectForm.ObjFrmParameter.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow


    End Sub

    ''' <summary>
    ''' Reloads cboQuotType through wp_FillCbo_QuotType and returns focus to it.
    ''' </summary>
    Private Sub btnRefreshQuotTypeCombo_Click(sender As System.Object, e As System.EventArgs) Handles btnRefreshQuotTypeCombo.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Call wp_FillCbo_QuotType()
            cboQuotType.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region


#Region "Add ,Delete,Edit "
    Private Sub btnMnuTax_Click(sender As System.Object, e As System.EventArgs) Handles btnMnuTax.Click
        Try
            ' Opens the tax menu 10 pixels right of and 15 pixels below the button's top-left
            ' corner.
            cmsTax.Show(btnMnuTax, 10, 15)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub


    ''' <summary>
    ''' Only a right click opens the tax menu, placed at the pointer position in the grid's own
    ''' coordinates.
    ''' </summary>
    Private Sub grdTax_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdTax.MouseDown

        Dim wl_LocationInControl As New Point

        Me.Cursor = Cursors.WaitCursor
        Try
            If e.Button = MouseButtons.Right Then
                wl_LocationInControl.X = e.X
                wl_LocationInControl.Y = e.Y

                cmsTax.Show(grdTax, wl_LocationInControl)
                wl_LocationInControl = Nothing
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

#Region "Tax Calculation "
    ''' <summary>
    ''' Adding tax requires at least one product row and a gross total. The gross check compares
    ''' text, so only an empty box or exactly "0" is rejected, and each rejection switches to the
    ''' Products tab.
    ''' </summary>
    Private Sub wp_AddTax()
        Dim wl_frmQuotationTax As New frmQuotTax

        Try
            If grdProducts.Rows.Count = 0 Then
                MsgBox("No Products found to calculate tax", MsgBoxStyle.Exclamation, "QuotationTracker")
                errProvider.SetError(grdProducts, "No Product found to calculate tax")
                utcQuotation.Tabs("Products").Selected = True
                Exit Sub
            ElseIf txtGrossTotal.Text = "" Or txtGrossTotal.Text = "0" Then
                MsgBox("Gross Amount can not be 0," + vbCrLf + "Please enter a valid amount to calculate tax", MsgBoxStyle.Exclamation, "QuotationTracker")
                errProvider.SetError(txtGrossTotal, "Gross Amount can not be 0")
                utcQuotation.Tabs("Products").Selected = True
                Exit Sub
            End If

            ' staticid is 0 here, while wp_EditTax passes the selected row's qtStaticID. The
            ' dialog receives wodt_Qtax and wodt_Qproducts themselves, and it gets the gross and
            ' billed amounts through Val.
            wl_frmQuotationTax.staticid = 0
            wl_frmQuotationTax.pCallingMenu = CallingMenu
            wl_frmQuotationTax.dtTax = wodt_Qtax
            wl_frmQuotationTax.SetTotalAmt = Val(txtGrossTotal.Text)
            wl_frmQuotationTax.SetBilledAmt = Val(txtBilledAmount.Text)
            wl_frmQuotationTax.dtProdDetail = wodt_Qproducts
            wl_frmQuotationTax.ShowDialog()

            ' Totals are recomputed however the dialog was closed, so the form always matches the
            ' current contents of wodt_Qtax.
            Call wp_CalculateTax()

            errProvider.SetError(grdProducts, "")
            errProvider.SetError(txtGrossTotal, "")
            errProvider.SetError(grdTax, "")

            If lg_Edition = eFileName.Premium Then
                Call wp_TotalCount()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            wl_frmQuotationTax.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the tax and billed amounts from wodt_Qtax. For example, tax rows of 90 and 90 plus
    ''' a deleted row of 50 give a tax of 180, and with a gross of 1000 the billed amount is 1180.
    ''' Any manual rounding is discarded.
    ''' </summary>
    Private Sub wp_CalculateTax()

        Try
            Dim wl_TotalTax As Double = 0
            For Each dr As DataRow In wodt_Qtax.Rows
                ' Deleted tax rows stay in the table with IsDeleted set, so they are skipped here
                ' rather than removed.
                If dr.Item("IsDeleted") = False Then
                    wl_TotalTax = dr.Item("qtaxAmount") + wl_TotalTax
                End If
            Next dr

            txtTaxAmount.Text = Math.Round(wl_TotalTax, 2)
            ' Setting rounding to 0 fires txtRounding_TextChanged when the text actually changes.
            ' The next line then sets the billed amount again. CDbl throws on an empty gross box,
            ' and the error message is shown.
            txtRounding.Text = 0

            txtBilledAmount.Text = CDbl(txtGrossTotal.Text) + CDbl(txtTaxAmount.Text)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try


    End Sub


    ''' <summary>
    ''' Editing follows the same steps as adding but works on the selected tax row. Unlike add, it
    ''' does not switch tabs or refresh wp_TotalCount.
    ''' </summary>
    Private Sub wp_EditTax()
        Dim wl_frmQuotationTax As New frmQuotTax

        Try
            If grdTax.Rows.Count = 0 Then
                MsgBox("No Tax found to edit", MsgBoxStyle.Exclamation, "QuotationTracker")
                errProvider.SetError(grdTax, "No Tax found to edit")
                Exit Sub

            ElseIf txtGrossTotal.Text = "" Or txtGrossTotal.Text = "0" Then
                MsgBox("Gross Amount can not be 0," + vbCrLf + "Please enter a valid amount to calculate tax", MsgBoxStyle.Exclamation, "QuotationTracker")
                errProvider.SetError(txtGrossTotal, "Gross Amount can not be 0")
                Exit Sub
            End If

            wl_frmQuotationTax.staticid = grdTax.CurrentRow.Cells("qtStaticID").Value
            wl_frmQuotationTax.pCallingMenu = CallingMenu
            wl_frmQuotationTax.dtTax = wodt_Qtax
            wl_frmQuotationTax.SetTotalAmt = Val(txtGrossTotal.Text)
            wl_frmQuotationTax.SetBilledAmt = Val(txtBilledAmount.Text)
            wl_frmQuotationTax.dtProdDetail = wodt_Qproducts
            wl_frmQuotationTax.ShowDialog()

            Call wp_CalculateTax()

            errProvider.SetError(grdProducts, "")
            errProvider.SetError(txtGrossTotal, "")
            errProvider.SetError(grdTax, "")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            wl_frmQuotationTax.Dispose()
        End Try

    End Sub
    Private Sub tsmiTaxAdd_Click(sender As System.Object, e As System.EventArgs) Handles tsmiTaxAdd.Click
        Try
            Call wp_AddTax()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub tsmiTaxEdit_Click(sender As System.Object, e As System.EventArgs) Handles tsmiTaxEdit.Click
        Try
            Call wp_EditTax()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region


    Private Sub tsmiTaxDelete_Click(sender As System.Object, e As System.EventArgs) Handles tsmiTaxDelete.Click
        Try
            Call wp_DeleteTax()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Soft-deletes the selected tax row. The row is found by qtStaticID through Rows.Find, so
    ''' wodt_Qtax must have that column as its primary key. If no row matches, Find returns Nothing
    ''' and the error is shown as a message.
    ''' </summary>
    Private Sub wp_DeleteTax()
        Dim wl_stID As Long

        Try
            If grdTax.RowCount = 0 Then
                MsgBox("No Tax found to delete", MsgBoxStyle.Exclamation, "QuotationTracker")
                errProvider.SetError(grdTax, "No Tax found to delete")
                Exit Sub
            End If

            wl_stID = grdTax.CurrentRow.Cells("qtStaticID").Value
            ' A qtStaticID of 0 or less counts as "no tax selected". wp_TotalCount is still
            ' refreshed afterwards in the Premium edition.
            If wl_stID > 0 Then
                wodt_Qtax.Rows.Find(wl_stID).Item("IsDeleted") = True
                wodt_Qtax.Rows.Find(wl_stID).Item("IsDirty") = True
                Call wp_CalculateTax()
            Else
                MsgBox("Please select a Tax to delete", MsgBoxStyle.Exclamation, "QuotationTracker")
            End If

            If lg_Edition = eFileName.Premium Then
                Call wp_TotalCount()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub


    ''' <summary>
    ''' Billed amount is gross plus tax plus rounding, read with Val so text that is not a number
    ''' counts as 0. For example, 1000 + 180 + (-0.4) gives 1179.6.
    ''' </summary>
    Private Sub txtRounding_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtRounding.TextChanged
        Try
            txtBilledAmount.Text = Val(txtGrossTotal.Text) + Val(txtTaxAmount.Text) + Val(txtRounding.Text)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Scrolls the form back to the top once it is first displayed.
    ''' </summary>
    Private Sub frmQuotation_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown
        Me.Cursor = Cursors.WaitCursor
        Try


            VerticalScroll.Value = 0

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    Private Sub tsmiCreateCopy_Click(sender As System.Object, e As System.EventArgs) Handles tsmiCreateCopy.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            Call wp_CreateCopy()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Turns the loaded quotation into an unsaved copy held in the form. It refuses when nothing is
    ''' loaded or when the linked lead is closed.
    ''' </summary>
    Private Sub wp_CreateCopy()
        Dim wl_idx As Long
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim wl_notLead As Long
            Dim wl_Msg As String
            Dim wl_strSql As String = ""

            If wl_qhID = 0 Then
                MsgBox("Please select quotation to create a copy", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Try
            End If

            ' wl_LeadID is concatenated straight into the SQL. The returned status decides whether
            ' copying is allowed.
            wl_strSql = "Select enqStatus_syscID FROM Enquiry WHERE enqID= " & wl_LeadID

            wl_notLead = clsDataStore.Access.GetSingleValue(wl_strSql)
            ' Won, Lost and Cancel leads cannot be copied, and the message names the matching
            ' status.
            If wl_notLead = eLeadStatus.Won Or wl_notLead = eLeadStatus.Lost Or wl_notLead = eLeadStatus.Cancel Then
                wl_Msg = "You can not create copy of lead." & vbCrLf
                Select Case wl_notLead
                    Case eLeadStatus.Won
                        wl_Msg = wl_Msg & "Lead is marked as Won."
                    Case eLeadStatus.Lost
                        wl_Msg = wl_Msg & "Lead is marked as Lost."
                    Case eLeadStatus.Cancel
                        wl_Msg = wl_Msg & "Lead is marked as Cancel."
                End Select
                MsgBox(wl_Msg, MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Try
            End If

            ' With wl_qhID at 0, the btnLeadOpen check no longer blocks changing the lead. The
            ' quote number gets a suffix, so "Q-10" becomes "Q-10-Copy".
            wl_qhID = 0
            txtQuotno.Text = txtQuotno.Text + "-Copy"
            Dim wl_CoordID As Long
            Dim wl_team As Long
            Dim wl_enable As Boolean

            ' An empty SelectedValue converts to 0 for a Long, so a quotation with no team takes
            ' the first branch.
            wl_team = cboTeam.SelectedValue
            wl_CoordID = cboCreatedBy.SelectedValue

            ' With no team, only the Organization menu changes the combos. An active creator locks
            ' both combos, and an inactive one unlocks them so a new creator can be chosen.
            If wl_team = 0 Then
                wl_strSql = "SELECT empIsActive FROM Employee WHERE empID=  " & wl_CoordID
                wl_enable = clsDataStore.Access.GetSingleValue(wl_strSql)
                Select Case CallingMenu
                    Case CallingMenuList.Organization
                        If wl_enable = True Then
                            cboTeam.Enabled = False
                            cboCreatedBy.Enabled = False
                        Else
                            cboTeam.Enabled = True
                            cboCreatedBy.Enabled = True
                        End If
                End Select
            Else

                ' Looks for an active TeamEmployee link between the chosen team and the creator,
                ' where the creator is either a member or the team's own empID. The team must also
                ' be active. A result of 0 means the pair is no longer valid.
                wl_strSql = "Select teID FROM TeamEmployee AS te INNER JOIN Team AS t ON t.tID=te.tID INNER JOIN Employee emp ON emp.empID=te.empID " & _
                                    "WHERE te.tID=" & wl_team & " AND (te.empID=" & wl_CoordID & " OR t.empID=" & wl_CoordID & ") " & _
                                    " AND emp.empIsActive=" & ClsValueParser.BooleanValue(True) & " " & _
                                    " AND t.tIsActive =" & ClsValueParser.BooleanValue(True) & ""

                wl_idx = clsDataStore.Access.GetSingleValue(wl_strSql)

                ' If the pair is valid, the combos stay locked. Otherwise the combos this menu may
                ' change are reopened and refilled. My refills teams and always keeps the creator
                ' locked. Coordinator refills employees. BOSS refills employees for gl_EmpID.
                ' Organization refills teams and empties the creator list.
                Select Case CallingMenu
                    Case CallingMenuList.My
                        cboCreatedBy.Enabled = False
                        If IsDBNull(wl_idx) = True Or wl_idx = 0 Then
                            cboTeam.Enabled = True
                            Call wp_Fill_My_team()
                            cboTeam.SelectedIndex = -1
                        Else
                            cboTeam.Enabled = False
                        End If

                    Case CallingMenuList.Coordinator
                        If IsDBNull(wl_idx) = True Or wl_idx = 0 Then
                            cboCreatedBy.Enabled = True
                            Call wp_Fill_CoordinatorEmployee()
                            cboCreatedBy.SelectedIndex = -1
                        Else
                            cboCreatedBy.Enabled = False
                        End If
                    Case CallingMenuList.BOSS
                        If IsDBNull(wl_idx) = True Or wl_idx = 0 Then
                            cboTeam.Enabled = True
                            cboCreatedBy.Enabled = True
                            Call wp_Fill_Combo_Employee_By_TeamID_Team(gl_EmpID)
                            cboTeam.SelectedIndex = -1
                            cboCreatedBy.SelectedIndex = -1
                            cboCreatedBy.Text = ""
                        Else
                            cboTeam.Enabled = False
                            cboCreatedBy.Enabled = False
                        End If
                    Case CallingMenuList.Organization
                        If IsDBNull(wl_idx) = True Or wl_idx = 0 Then
                            cboTeam.Enabled = True
                            cboCreatedBy.Enabled = True
                            Call wp_Fill_Combo_Team()
                            cboTeam.SelectedIndex = -1
                            Call wp_Fill_Combo_Employee_Blank()
                            cboCreatedBy.SelectedIndex = -1
                            cboCreatedBy.Text = ""
                        Else
                            cboTeam.Enabled = False
                            cboCreatedBy.Enabled = False
                        End If
                End Select
            End If

            ' Every product, tax and terms row loses its record ID and is marked IsDirty, so no
            ' row still points at the source quotation. Tax rows already flagged IsDeleted keep
            ' that flag.
            For Each dr_QuotationProduct As DataRow In wodt_Qproducts.Rows
                dr_QuotationProduct("qdID") = 0
                dr_QuotationProduct("IsDirty") = True
            Next dr_QuotationProduct

            For Each dr_QuotationTax As DataRow In wodt_Qtax.Rows
                dr_QuotationTax("qtaxID") = 0
                dr_QuotationTax("IsDirty") = True
            Next dr_QuotationTax

            For Each dr_Terms As DataRow In wodt_TermsDetails.Rows
                dr_Terms("qtID") = 0
                dr_Terms("IsDirty") = True
            Next dr_Terms

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Binds cboCreatedBy to the Employee rows whose empID is 0 and clears the selection, while
    ''' keeping the empID/empName bindings. wp_CreateCopy uses this in the Organization case after
    ''' the team combo is reopened.
    ''' </summary>
    Private Sub wp_Fill_Combo_Employee_Blank()
        Dim wocmb_All As New DataTable
        Me.Cursor = Cursors.WaitCursor
        Try

            '------------------Fill the Employee Combo Box --------------------------------------
            Dim wl_sql As String

            wl_sql = "SELECT empID,empName from Employee WHERE empID= 0"

            wocmb_All = clsDataStore.Access.FillStatement(wl_sql)

            With cboCreatedBy
                .DataSource = wocmb_All
                .ValueMember = "empID"
                .DisplayMember = "empName"
                .SelectedIndex = -1
            End With


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub


End Class
