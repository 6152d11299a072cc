' Handles the enquiry form's grid navigation, case-conversion menus, e-mail and web buttons, and
' the add, view and delete buttons for attachments, links and FTP files. Pressing Up or Down in
' the enquiry grid clears the form, stores the selected row's ID in wl_enqID and retrieves that
' enquiry. Delete buttons never remove rows; they look up the row by its static ID in
' odt_EnqAttachment, odt_EnqLink or odt_EnqFTP and set IsDeleted to True. wp_grdEnquiryFill builds
' a TOP 100 query filtered by CallingFrm and the title team and employee IDs, loads it into
' odt_enquiry and binds grdNewEnquiry to it. Every handler with a body catches exceptions and
' shows them in a critical message box titled QuotationTracker.
Partial Public Class frmNewEnquiry
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    ''' <summary>
    ''' Delete lookups use Rows.Find on the AttStaticID read from grdAttachment, which works only
    ''' once this table has a primary key.
    ''' </summary>
    Private odt_EnqAttachment As New DataTable
    ''' <summary>
    ''' Same lookup pattern keyed on elStaticID from grdLink; this table is also handed to
    ''' frmEnqLink through its EnquiryLink property when a link is added.
    ''' </summary>
    Private odt_EnqLink As New DataTable
    ''' <summary>
    ''' Same lookup pattern keyed on efStaticID from grdFTP.
    ''' </summary>
    Private odt_EnqFTP As New DataTable
    ''' <summary>
    ''' Each wp_grdEnquiryFill run replaces this with the query result and binds it to
    ''' grdNewEnquiry.
    ''' </summary>
    Private odt_enquiry As New DataTable
    Private wodt_LeadContactDetail As New DataTable
    Dim ll_mloc As New Point
    Private wb_Reload_AssignEmp As Boolean = False
    Private wb_Reload_Region As Boolean = False
    Private wb_Reload_Type As Boolean = False
    Private wb_Reload_Source As Boolean = False
    Private wb_Reload_Priority As Boolean = False
    Private wb_Reload_Stage As Boolean = False
    Private wb_Reload_Team As Boolean = False
    Private wb_Reload_EnquiryType As Boolean = False
    Private ll_RemindEnqID As Long = 0


    Public Sub New()
        InitializeComponent()
        ' The toolbar and all six context menus each get their own ClsToolbarRenderer instance.
        ' This must follow InitializeComponent, because the controls are created there and are
        ' still Nothing before it.
        TlStrip.Renderer = New ClsToolbarRenderer
        ContextMenuProduct.Renderer = New ClsToolbarRenderer
        cmsAttachment.Renderer = New ClsToolbarRenderer
        cmsFTP.Renderer = New ClsToolbarRenderer
        cmsContact.Renderer = New ClsToolbarRenderer
        cmsQuickDateQ.Renderer = New ClsToolbarRenderer
        Cmsquickdates.Renderer = New ClsToolbarRenderer
    End Sub

    Private Sub tsmDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmDelete.Click
        Try
            ' Any exception from wp_DeleteProductDetail surfaces here as a message box and leaves
            ' the form open.
            wp_DeleteProductDetail()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    Private Sub grdNewEnquiry_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdNewEnquiry.KeyUp
        Try
            ' The rights check runs on every key release and comes before the empty-grid test, so
            ' it also runs when the grid has no rows.
            wp_CheckRightsOnGridClick()
            If grdNewEnquiry.RowCount = 0 Then Exit Sub
            ' Key values 38 and 40 are the Up and Down arrow keys. KeyUp fires after the grid has
            ' already moved, so CurrentRow is the row the user arrived on. Other keys do not
            ' reload.
            If e.KeyValue = 38 Or e.KeyValue = 40 Then
                wp_Clear()
                ' The ID comes from the first grid column. It is stored after wp_Clear and before
                ' wp_Retrieve, so the retrieval sees the newly selected ID rather than the
                ' previous one.
                wl_enqID = grdNewEnquiry.Item(0, grdNewEnquiry.CurrentRow.Index).Value

                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try

    End Sub

    'Opens the system's Mail client for writing Outgoing mail.
    Private Sub btnEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmail.Click
        Try
            ' Spaces are trimmed before the mailto: scheme is prefixed. An empty box still
            ' produces the bare "mailto:" string, which is passed on as is.
            Dim ls_web As String = "mailto:" + Trim(txtEmailId.Text)
            Me.Cursor = Cursors.WaitCursor
            wp_ProcessInfo(ls_web)
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    'Launches the Browser to visit the relevant Leads WebSite.
    Private Sub btnWww_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWww.Click

        Try
            Dim ls_web As String = "http://" + Trim(txtWebsite.Text)
            Me.Cursor = Cursors.WaitCursor
            wp_ProcessInfo(ls_web)
            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try

    End Sub

    'Converts all text in the field to 'uppercase'.
    Private Sub toolstripCPuppercase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolstripCPuppercase.Click
        Try
            If txtContactPerson.Text <> "" Then
                txtContactPerson.Text = txtContactPerson.Text.ToUpper
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    'Converts all text in the field to 'lowercase'.
    Private Sub toolstripCpLowercase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolstripCpLowercase.Click
        Try
            If txtContactPerson.Text <> "" Then
                txtContactPerson.Text = txtContactPerson.Text.ToLower
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    'Converts the first letter of every word in the field to 'Propercase'.
    Private Sub toolstripCpPropercase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolstripCpPropercase.Click

        Try
            If txtContactPerson.Text <> "" Then
                ' StrConv with ProperCase capitalises the first letter of each word and lowercases
                ' the rest, so "sALES dEPT" becomes "Sales Dept".
                txtContactPerson.Text = StrConv(txtContactPerson.Text, VbStrConv.ProperCase)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    'Converts all text in the field to 'uppercase'.
    Private Sub toolstripUpperCase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' These are the same three conversions as the contact-person handlers, applied to
            ' txtName instead.
            If txtName.Text <> "" Then
                txtName.Text = txtName.Text.ToUpper
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub
    'Converts all text in the field to 'lowercase'.
    Private Sub toolstripLowerCase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If txtName.Text <> "" Then
                txtName.Text = txtName.Text.ToLower
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub
    'Converts the first letter of every word in the field to 'Propercase'.
    Private Sub toolstripProperCase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If txtName.Text <> "" Then
                txtName.Text = StrConv(txtName.Text, VbStrConv.ProperCase)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    Private Sub txtMobileNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMobileNo.TextChanged

    End Sub

    Private Sub btnAddFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFile.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' This flag value is the only difference between this handler and btnAddFTP_Click. It
            ' is set before the shared wp_AddAttachFile call so that call sees False.
            wb_IsFTP = False
            wp_AddAttachFile()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        ' The reset sits after the Try block, so the arrow cursor returns whether or not the add
        ' failed.
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnViewFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewFile.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            ' With an empty grid the click does nothing and shows no message, unlike the delete
            ' buttons, which warn.
            If grdAttachment.RowCount > 0 Then
                wp_ViewAttFile()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnDeleteFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteFile.Click
        Me.Cursor = Cursors.WaitCursor
        Dim LI_Static As Long
        Try
            If grdAttachment.RowCount = 0 Then
                MsgBox("Please select a Enquiry to delete", vbExclamation + vbOKOnly, "QuotationTracker")

                ' GoTo Last jumps past the Catch to the cursor reset, so an empty grid ends the
                ' handler without touching the table.
                GoTo Last
            End If

            ' The current row's static ID is the key for Rows.Find. If no row matches, Find
            ' returns Nothing and the property access throws, and the Catch reports that as a
            ' message.
            LI_Static = grdAttachment.CurrentRow.Cells("AttStaticID").Value
            ' The row is flagged rather than removed, so it stays in odt_EnqAttachment and can
            ' still be found by the same key.
            odt_EnqAttachment.Rows.Find(LI_Static).Item("IsDeleted") = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
Last:
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnViewLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewLink.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_ViewLinkFile()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnAddLink_Click(sender As System.Object, e As System.EventArgs) Handles btnAddLink.Click
        Try
            Dim lfrm_EnqLink As New frmEnqLink
            ' StaticID is set to 0 before the dialog opens. ShowDialog keeps this handler waiting
            ' until frmEnqLink is closed.
            lfrm_EnqLink.StaticID = 0
            lfrm_EnqLink.EnquiryLink = odt_EnqLink
            lfrm_EnqLink.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnDeleteLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteLink.Click
        Me.Cursor = Cursors.WaitCursor
        Dim LI_Static As Long
        Try
            If grdLink.RowCount = 0 Then
                MsgBox("Please select a File to delete", vbExclamation + vbOKOnly, "QuotationTracker")
                GoTo Last
            End If
            ' Same flag-not-remove lookup as the attachment delete, keyed on elStaticID in
            ' odt_EnqLink.
            LI_Static = grdLink.CurrentRow.Cells("elStaticID").Value
            odt_EnqLink.Rows.Find(LI_Static).Item("IsDeleted") = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
Last:
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnViewFTP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewFTP.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Guarded like btnViewFile_Click: with no FTP rows, nothing happens.
            If grdFTP.RowCount > 0 Then
                wp_ViewFTPFile()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnAddFTP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFTP.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Set to True before the shared wp_AddAttachFile call; this value is what separates an
            ' FTP add from btnAddFile_Click.
            wb_IsFTP = True
            wp_AddAttachFile()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnDeleteFTP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteFTP.Click
        Me.Cursor = Cursors.WaitCursor
        Dim LI_Static As Long
        Try
            If grdFTP.RowCount = 0 Then
                MsgBox("Please select a File to delete", vbExclamation + vbOKOnly, "QuotationTracker")
                GoTo Last
            End If

            ' Same flag-not-remove lookup on odt_EnqFTP, keyed on efStaticID.
            LI_Static = grdFTP.CurrentRow.Cells("efStaticID").Value
            odt_EnqFTP.Rows.Find(LI_Static).Item("IsDeleted") = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
Last:
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Builds one SELECT TOP 100 query and picks its WHERE clause from CallingFrm and the title
    ''' employee and team IDs, where -1 means no filter on that ID. Every branch selects the same
    ''' twelve columns ordered by enqID descending, so the grid shows the newest matching enquiries.
    ''' </summary>
    Private Sub wp_grdEnquiryFill()
        Try
            Dim ls_Sql As String
            ' The row limit is fixed at 100 here and repeated in the label text at the end, so the
            ' two must change together.
            ls_Sql = "SELECT Top " + CStr(100)

            Select Case CallingFrm
                ''''''''''''''' For User Authorization ''''''''''''''''
                Case "My"
                    ls_Sql = ls_Sql + " Enquiry.enqID, Enquiry.enqDate," + ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") + " ,Enquiry.cusID, Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAmount,Enquiry.enqAddress,  Enquiry.enqMoblie, Enquiry.enqEmail, Team.tName, Employee.empName FROM (Enquiry LEFT JOIN Employee ON Enquiry.empID = Employee.empID) LEFT JOIN Team ON Team.tID=Enquiry.tID WHERE Enquiry.empID =" & wl_Title_empID & " "
                    ' For "My", the employee filter always applies and the team filter is added
                    ' only when the team ID is not -1. For example, employee 7 with team -1 lists
                    ' employee 7's enquiries across all teams.
                    If wl_Title_TeamID <> -1 Then
                        ls_Sql = ls_Sql + " AND Enquiry.tID =" & wl_Title_TeamID & " "
                    End If
                    ls_Sql = ls_Sql + " ORDER BY Enquiry.enqID Desc"
                ' "Coordinator" builds the same filter as "My".
                Case "Coordinator"
                    ls_Sql = ls_Sql + " Enquiry.enqID, Enquiry.enqDate," + ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") + " ,Enquiry.cusID, Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAmount,Enquiry.enqAddress,  Enquiry.enqMoblie, Enquiry.enqEmail, Team.tName, Employee.empName FROM (Enquiry LEFT JOIN Employee ON Enquiry.empID = Employee.empID) LEFT JOIN Team ON Team.tID=Enquiry.tID WHERE Enquiry.empID =" & wl_Title_empID
                    If wl_Title_TeamID <> -1 Then
                        ls_Sql = ls_Sql + " AND Enquiry.tID =" & wl_Title_TeamID & " "
                    End If
                    ls_Sql = ls_Sql + " ORDER BY Enquiry.enqID Desc"
                Case "Team"
                    ' In the Team case, an employee ID of 0 drops the employee filter and lists
                    ' the whole team. Any other value, including -1, adds Enquiry.empID equal to
                    ' that value.
                    If wl_Title_empID = 0 Then
                        ls_Sql = ls_Sql + " Enquiry.enqID, Enquiry.enqDate," + ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") + " ,Enquiry.cusID, Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAmount,Enquiry.enqAddress,  Enquiry.enqMoblie, Enquiry.enqEmail, Team.tName, Employee.empName FROM (Enquiry LEFT JOIN Employee ON Enquiry.empID = Employee.empID) LEFT JOIN Team ON Team.tID=Enquiry.tID WHERE Enquiry.tID =" & wl_Title_TeamID & " ORDER BY Enquiry.enqID Desc"
                    Else
                        ls_Sql = ls_Sql + " Enquiry.enqID, Enquiry.enqDate," + ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") + " ,Enquiry.cusID, Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAmount,Enquiry.enqAddress,  Enquiry.enqMoblie, Enquiry.enqEmail, Team.tName, Employee.empName FROM (Enquiry LEFT JOIN Employee ON Enquiry.empID = Employee.empID) LEFT JOIN Team ON Team.tID=Enquiry.tID WHERE Enquiry.tID =" & wl_Title_TeamID & " AND Enquiry.empID =" & wl_Title_empID & " ORDER BY Enquiry.enqID Desc"

                    End If
                Case "Organization"
                    If lg_Edition = enumEdition.Enterprise Then
                        ' Order matters: team >= 0 with employee 0 or -1 is tested before both >= 0,
                        ' so employee 0 means the whole team. Team -1 with an employee set lists
                        ' that employee's enquiries from every team.
                        If wl_Title_TeamID = -1 And wl_Title_empID = -1 Then
                            ' With both IDs at -1 there is no WHERE clause, giving the newest 100
                            ' enquiries across the organisation.
                            ls_Sql = ls_Sql + " Enquiry.enqID, Enquiry.enqDate," + ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") + " ,Enquiry.cusID, Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAmount, Enquiry.enqAddress,  Enquiry.enqMoblie, Enquiry.enqEmail, Team.tName, Employee.empName FROM (Enquiry LEFT JOIN Employee ON Enquiry.empID = Employee.empID) LEFT JOIN Team ON Team.tID=Enquiry.tID ORDER BY Enquiry.enqID Desc"
                        ElseIf wl_Title_TeamID = -1 And wl_Title_empID >= 0 Then
                            ls_Sql = ls_Sql + " Enquiry.enqID, Enquiry.enqDate," + ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") + " ,Enquiry.cusID, Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAmount, Enquiry.enqAddress,  Enquiry.enqMoblie, Enquiry.enqEmail, Team.tName, Employee.empName FROM (Enquiry LEFT JOIN Employee ON Enquiry.empID = Employee.empID) LEFT JOIN Team ON Team.tID=Enquiry.tID WHERE Enquiry.empID =" & wl_Title_empID & " ORDER BY Enquiry.enqID Desc"
                        ElseIf wl_Title_TeamID >= 0 And (wl_Title_empID = 0 Or wl_Title_empID = -1) Then
                            ls_Sql = ls_Sql + " Enquiry.enqID, Enquiry.enqDate," + ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") + " ,Enquiry.cusID, Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAmount, Enquiry.enqAddress,  Enquiry.enqMoblie, Enquiry.enqEmail, Team.tName, Employee.empName FROM (Enquiry LEFT JOIN Employee ON Enquiry.empID = Employee.empID) LEFT JOIN Team ON Team.tID=Enquiry.tID WHERE Enquiry.tID =" & wl_Title_TeamID & " ORDER BY Enquiry.enqID Desc"
                        ElseIf wl_Title_empID >= 0 And wl_Title_TeamID >= 0 Then
                            ls_Sql = ls_Sql + " Enquiry.enqID, Enquiry.enqDate," + ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") + " ,Enquiry.cusID, Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAmount, Enquiry.enqAddress,  Enquiry.enqMoblie, Enquiry.enqEmail, Team.tName, Employee.empName FROM (Enquiry LEFT JOIN Employee ON Enquiry.empID = Employee.empID) LEFT JOIN Team ON Team.tID=Enquiry.tID WHERE Enquiry.tID =" & wl_Title_TeamID & " AND Enquiry.empID =" & wl_Title_empID & " ORDER BY Enquiry.enqID Desc"
                        End If
                    Else
                        ' Non-Enterprise editions skip the Team join and return an empty tName
                        ' literal, which keeps the column set identical to the Enterprise queries
                        ' so the grid binds the same way.
                        ls_Sql = ls_Sql + " Enquiry.enqID, Enquiry.enqDate," + ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") + " ,Enquiry.cusID, Enquiry.enqName, Enquiry.enqContactPerson, Enquiry.enqAmount,Enquiry.enqAddress,  Enquiry.enqMoblie, Enquiry.enqEmail, '' AS tName, Employee.empName FROM Enquiry LEFT JOIN Employee ON Enquiry.empID = Employee.empID"
                        ' Here only -1 means every employee; 0 would filter to employee ID 0.
                        If wl_Title_empID <> -1 Then
                            ls_Sql = ls_Sql + " WHERE Enquiry.empID=" & wl_Title_empID & " "
                        End If
                        ls_Sql = ls_Sql + " ORDER BY Enquiry.enqID Desc"
                    End If
            End Select

            ' FillStatement runs the query through clsDataStore.Access, and its result replaces
            ' odt_enquiry before the grid rebinds to it.
            odt_enquiry = clsDataStore.Access.FillStatement(ls_Sql)

            grdNewEnquiry.DataSource = odt_enquiry

            ls_Sql = Nothing
            ' If the date picker's upper limit has fallen behind today, it is moved out to the
            ' licence expiry date; otherwise only the picker's text is reset.
            If dtpEnqDate.MaxDate < Today Then
                dtpEnqDate.MaxDate = og_License.ExpiryDate
            Else
                dtpEnqDate.ResetText()

            End If
            ' ClearSelection leaves no row highlighted after the rebind.
            grdNewEnquiry.ClearSelection()
            ' Trial licences on any edition other than Standard show the red trial notice. All
            ' others see the black caption, which reads "Last 100 Leads".
            If lg_LicenseType = License.Trial And lg_Edition <> enumEdition.Standard Then
                lblEnqTotal.Visible = True
                lblEnqTotal.Text = "25 Trial Entries"
                lblEnqTotal.ForeColor = Color.Red
            Else
                lblEnqTotal.Visible = True
                lblEnqTotal.Text = "Last " & CStr(100) & " Leads"
                lblEnqTotal.ForeColor = Color.Black
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    Private Sub utpcGeneral_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles utpcGeneral.Paint
        Try
            'Remove all the left and right borders including the grey border
            Dim rect As Rectangle = New Rectangle((txtEnquiryNo.Location.X - 2), (txtEnquiryNo.Location.Y - 2), (txtEnquiryNo.Width + 5), (txtEnquiryNo.Height + 8))
            ' The overload takes left, top, right and bottom in that order. The first three have
            ' width 0 and style None, so only a 1-pixel solid line along the bottom is drawn. For
            ' example, a box at (100, 20) sized 150 by 20 gives a rectangle at (98, 18) sized 155
            ' by 28, so the line sits just above y 46.
            ControlPaint.DrawBorder(e.Graphics, rect, Color.White, 0, ButtonBorderStyle.None, Color.White, 0, ButtonBorderStyle.None, Color.White, 0, ButtonBorderStyle.None, Color.FromArgb(37, 107, 142), 1, ButtonBorderStyle.Solid)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub
    Private Sub btnShowSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowSearch.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            ' The cursor reset after the Try restores the arrow even when wp_ShowSearch throws.
            wp_ShowSearch()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

End Class
