' A Windows Forms screen that lists closed leads (Enquiry rows whose status ID is not 0) and lets
' the user re-open the one selected in the grid. Two values decide the scope of the screen: the
' CallingFrm string ("My", "Team" or "Organization") and the edition in lg_Edition. Together they
' pick the title, the rights module and the WHERE filters. The scope is kept in the wl_Title_* and
' ws_Title_* fields. Load sets them first, the title dialog can change them later, and wp_Fill,
' wp_Search and wp_SetIcon all read them. A grid click stores the lead number, and Save runs a
' transaction that resets the lead and then refills the grid.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinSchedule
Imports System.ComponentModel
Imports System.Math
Imports Microsoft.Office.Interop

''' <summary>
''' Implements ITransaction. Of the interface members, only wp_Clear and wp_Fill do any work in this
''' form. Each calling context keeps its own instance reference, which the Closing handler releases.
''' </summary>
Public Class frmReOpenEnquiry
    Implements ITransaction

#Region "Variable "
    ''' <summary>
    ''' Holds the table most recently bound to grdEnquiry, either by wp_Fill or by the lead-number
    ''' lookup. wp_Clear empties it in place and wp_Refresh drops it before the next fill.
    ''' </summary>
    Dim dt_Enquiry As DataTable
    ''' <summary>
    ''' The lead number taken from column 0 of the clicked grid row. A value of 0 means no lead is
    ''' selected, and wp_ReOpenEnquiry then refuses to run and flags the grid instead.
    ''' </summary>
    Dim wl_EnqID As Long
    ''' <summary>
    ''' Rights flags for the current calling context. They are passed to wf_CheckModuleRights and
    ''' then read to enable or disable btnNew and btnSave.
    ''' </summary>
    Dim bw_Add, bw_Modify, bw_Delete As Boolean
    ''' <summary>
    ''' The point inside the search box where the left mouse button went down. It serves as the
    ''' anchor when the box is dragged.
    ''' </summary>
    Dim ll_mloc As Point = New Point

    Dim ls_callingfrm As String
    Private ws_Title_empName As String
    ''' <summary>
    ''' Employee scope of the view. -1 means every employee (Organization, or any edition other than
    ''' Enterprise). 0 means the whole selected team. Any other value filters on Enquiry.empID.
    ''' </summary>
    Private wl_Title_empID As Long
    Private ws_Title_TeamName As String
    ''' <summary>
    ''' Team scope of the view. -1 means no team filter ("My" always starts with this), and any
    ''' other value is used as Enquiry.tID in the filters.
    ''' </summary>
    Private wl_Title_TeamID As Long
    Private wb_Title_Employee_ShowNoTeam As Boolean
#End Region
    ''' <summary>
    ''' Must be set before the form loads. Load, the rights check, the filters, the title and the
    ''' Closing cleanup all branch on it, and a value other than the three known strings matches
    ''' none of those branches.
    ''' </summary>
    Public Property CallingFrm() As String
        Get
            Return ls_callingfrm
        End Get
        Set(ByVal value As String)
            ls_callingfrm = value
        End Set
    End Property

#Region "Interface Property"

    ''' <summary>
    ''' No value is ever assigned, so this always returns the Boolean default, False.
    ''' </summary>
    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
    End Function


    Public Sub wp_Add() Implements ITransaction.wp_Add
    End Sub


    ''' <summary>
    ''' Resets the screen after a re-open. It empties the bound table, forgets the selection and
    ''' re-runs the load-time rights check, so btnSave goes back to the state it had before a grid
    ''' click changed it.
    ''' </summary>
    Public Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            txtEnquiryNo.Text = ""
            ' Clear removes the rows but keeps the table and its columns bound to the grid. It
            ' throws if dt_Enquiry is Nothing, and the Catch below then shows the message.
            dt_Enquiry.Clear()
            wl_EnqID = 0
            wp_CheckRightsOnLoad()

            errReopen.SetError(grdEnquiry, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        Finally
        End Try
    End Sub


    Public Sub wp_Delete() Implements ITransaction.wp_Delete
    End Sub


    Public Sub wp_Edit() Implements ITransaction.wp_Edit
    End Sub

    ''' <summary>
    ''' Sets the toolbar icon and the two-line title from the calling context and the current scope
    ''' fields. It is called on load and again after each change made in the title dialog.
    ''' </summary>
    Private Sub wp_SetIcon()
        Me.Cursor = Cursors.WaitCursor
        Try
            If lg_Edition = mdlGeneralFunctions.PredefinedApplicationHavingOneEdition.EnterpriseEdition Then
                Select Case CallingFrm
                    Case "My"
                        tspIcon.Image = My.Resources.MyMenu2018
                        tspIcon.ToolTipText = "My"
                        ' "My" always shows the employee and the team name. With the load-time
                        ' values this reads "My Re-Open", then the employee's name followed by " (
                        ' - ALL - )".
                        tsptitle.Text = "My Re-Open" & vbNewLine & ws_Title_empName & " (" & ws_Title_TeamName & ")"
                    Case "Team"
                        tspIcon.Image = My.Resources.Team2022
                        tspIcon.ToolTipText = "Team"

                        ' Both checks can match. When an employee is chosen (wl_Title_empID not
                        ' 0), the second assignment overwrites the "(All Employees)" text with the
                        ' employee and team names. Example: team 5 with employee 0 shows only
                        ' "<team> (All Employees)".
                        If wl_Title_TeamID <> 0 Then
                            tsptitle.Text = "Team Re-Open" & vbNewLine & ws_Title_TeamName & " (All Employees)"
                        End If
                        If wl_Title_empID <> 0 Then
                            tsptitle.Text = "Team Re-Open" & vbNewLine & ws_Title_empName & " (" & ws_Title_TeamName & ")"
                        End If
                    Case "Organization"
                        tspIcon.Image = My.Resources.OrgMenu2018a
                        tspIcon.ToolTipText = "Organization"

                        ' Three cases are handled: both IDs at -1 shows " - ALL - ", a team with
                        ' employee 0 shows the team with "(All Employees)", and a team with an
                        ' employee shows the employee and team names. Any other combination leaves
                        ' the title text as it was.
                        If wl_Title_TeamID = -1 And wl_Title_empID = -1 Then
                            tsptitle.Text = "Organization Re-Open" & vbNewLine & " - ALL - "
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID = 0 Then
                            tsptitle.Text = "Organization Re-Open" & vbNewLine & ws_Title_TeamName & " (All Employees)"
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID >= 0 Then
                            tsptitle.Text = "Organization Re-Open" & vbNewLine & ws_Title_empName & " (" & ws_Title_TeamName & ")"
                        End If
                End Select
            Else
                tspIcon.Image = My.Resources.OrgMenu2018a
                tspIcon.ToolTipText = "Organization"

                ' Editions other than Enterprise have no teams, so the title names only the
                ' employee, or " - ALL - " when wl_Title_empID is -1.
                If wl_Title_empID = -1 Then
                    tsptitle.Text = "Re-Open" & vbNewLine & " - ALL - "
                Else
                    tsptitle.Text = "Re-Open" & vbNewLine & ws_Title_empName
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        Finally
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Loads all closed leads in the current scope into dt_Enquiry and binds them to the grid,
    ''' newest first. The base SELECT is the same as in wp_Search, and its column order is what
    ''' wp_AddTableStyles and the grid click handler rely on: enqID first, the time at index 2, the
    ''' team at 12 and the status ID at 14.
    ''' </summary>
    Public Sub wp_Fill() Implements ITransaction.wp_Fill
        Dim SQry As String
        Try
            SQry = String.Empty

            If lg_Edition = PredefinedApplicationHavingOneEdition.EnterpriseEdition Then
                ' The Enterprise query joins Team so that column 12 carries the team name. The
                ' status filter "<> 0" keeps only leads that are not open, because re-opening sets
                ' the status back to 0.
                SQry = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & _
                 ", Enquiry.enqName,Enquiry.enqContactPerson, Enquiry.enqRemarks, Enquiry.enqAmount, " & _
                 "Enquiry.enqBookedAmount, sysChild.syscName, usrChild.usrcName, " & _
                " Enquiry.enqStatusDate, Enquiry.enqStatusRemarks, Team.tName, Employee.empName, " & _
                "Enquiry.enqStatus_syscID FROM (((Enquiry LEFT JOIN sysChild ON Enquiry.enqStatus_syscID " & _
                "= sysChild.syscID) LEFT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID) " & _
                "LEFT JOIN Employee ON Enquiry.empID = Employee.empID) " & _
                "LEFT JOIN Team ON Team.tID=Enquiry.tID " & _
                "WHERE Enquiry.enqStatus_syscID <> 0 "
            Else
                ' Other editions have no Team join, so a constant '' As Team holds position 12.
                ' This keeps 15 columns, and wp_AddTableStyles can still address indexes 12 to 14.
                SQry = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & _
                      ", Enquiry.enqName,Enquiry.enqContactPerson, Enquiry.enqRemarks,Enquiry.enqAmount, " & _
                      "Enquiry.enqBookedAmount,sysChild.syscName, usrChild.usrcName, " & _
                      " Enquiry.enqStatusDate, Enquiry.enqStatusRemarks , '' As Team, Employee.empName," & _
                      "Enquiry.enqStatus_syscID FROM ((Enquiry LEFT JOIN sysChild ON Enquiry.enqStatus_syscID " & _
                      "= sysChild.syscID) LEFT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID) " & _
                      "LEFT JOIN Employee ON Enquiry.empID = Employee.empID WHERE Enquiry.enqStatus_syscID <> 0 "

            End If
            ' Adds the scope filters. For example, Organization with team 3 and employee 7 appends
            ' " AND Enquiry.tID =3 AND Enquiry.empID=7". Organization with both IDs at -1 appends
            ' nothing.
            If lg_Edition = PredefinedApplicationHavingOneEdition.EnterpriseEdition Then
                Select Case CallingFrm
                    Case "My"
                        ' "My" always filters on the employee, and adds a team filter only when a
                        ' specific team has been chosen in the title dialog (wl_Title_TeamID not
                        ' -1).
                        SQry &= " AND Enquiry.empID =" & Me.wl_Title_empID

                        If wl_Title_TeamID <> -1 Then
                            SQry &= " AND Enquiry.tID =" & Me.wl_Title_TeamID
                        End If

                    Case "Team"
                        ' An employee ID of 0 means the whole team, so only tID is filtered.
                        ' Otherwise the filter narrows to that employee within the team.
                        If wl_Title_empID = 0 Then
                            SQry &= " AND Enquiry.tID =" & Me.wl_Title_TeamID
                        Else
                            SQry &= " AND Enquiry.tID =" & Me.wl_Title_TeamID
                            SQry &= " AND Enquiry.empID=" & Me.wl_Title_empID


                        End If
                    Case "Organization"

                        ' When both IDs are -1 the branch is deliberately empty, so every closed
                        ' lead in the organization is listed.
                        If wl_Title_empID = -1 And wl_Title_TeamID = -1 Then

                        ElseIf wl_Title_empID = 0 Then
                            SQry &= " AND Enquiry.tID =" & Me.wl_Title_TeamID
                        Else
                            SQry &= " AND Enquiry.tID =" & Me.wl_Title_TeamID
                            SQry &= " AND Enquiry.empID=" & Me.wl_Title_empID

                        End If
                End Select
            Else
                ' Outside Enterprise only the employee filter applies. Any value other than -1 is
                ' appended, including 0.
                If wl_Title_empID <> -1 Then
                    SQry &= " AND Enquiry.empID=" & Me.wl_Title_empID & " "

                End If
            End If
            ' A descending lead number puts the most recent leads first.
            SQry &= " ORDER BY Enquiry.EnqId DESC"
            ' The newly returned table replaces dt_Enquiry. Any earlier table, such as a lookup
            ' result, is no longer referenced by the form.
            dt_Enquiry = clsDataStore.Access.FillStatement(SQry)
            Me.grdEnquiry.DataSource = dt_Enquiry
            ' Clears the grid's visual selection only. wl_EnqID is not reset here, so callers that
            ' need no selection reset it themselves, as wp_Refresh does.
            grdEnquiry.ClearSelection()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
            SQry = Nothing
        Finally

        End Try
    End Sub

    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
    End Sub
#End Region

#Region "Private procedure"
    ''' <summary>
    ''' Builds the list for the text-field search chooser. Each ID maps to an Enquiry column in the
    ''' Select Case inside wp_Search, so the IDs 1 to 8 must stay in step with that switch.
    ''' </summary>
    Private Sub wp_FillSearch_Text()
        Me.Cursor = Cursors.WaitCursor
        Dim dr As DataRow
        Dim dt = New DataTable
        Try
            ' The columns are added without a type, so DataColumn's default of String applies and
            ' the IDs are stored as text.
            dt.Columns.Add().ColumnName = "ID"
            dt.Columns.Add().ColumnName = "SearchByText"

            dr = dt.NewRow
            dr("ID") = 0
            dr("SearchByText") = "(none)"
            dt.Rows.Add(dr)
            dr = Nothing

            dr = dt.NewRow
            dr("ID") = 1
            dr("SearchByText") = "Contact Person"
            dt.Rows.Add(dr)
            dr = Nothing

            dr = dt.NewRow
            dr("ID") = 2
            dr("SearchByText") = "Address"
            dt.Rows.Add(dr)
            dr = Nothing

            dr = dt.NewRow
            dr("ID") = 3
            dr("SearchByText") = "Telephone"
            dt.Rows.Add(dr)
            dr = Nothing

            dr = dt.NewRow
            dr("ID") = 4
            dr("SearchByText") = "Mobile"
            dt.Rows.Add(dr)
            dr = Nothing

            dr = dt.NewRow
            dr("ID") = 5
            dr("SearchByText") = "Email"
            dt.Rows.Add(dr)
            dr = Nothing

            dr = dt.NewRow
            dr("ID") = 6
            dr("SearchByText") = "Website"
            dt.Rows.Add(dr)
            dr = Nothing

            dr = dt.NewRow
            dr("ID") = 7
            dr("SearchByText") = "Reffered By"
            dt.Rows.Add(dr)
            dr = Nothing

            dr = dt.NewRow
            dr("ID") = 8
            dr("SearchByText") = "Notes"
            dt.Rows.Add(dr)
            dr = Nothing

            ' Sorting by display text and copying the view into a new table changes the row order
            ' but not the IDs. ValueMember keeps each caption tied to its number.
            dt.DefaultView.Sort = "SearchByText ASC"
            dt = dt.DefaultView.ToTable
            cboSearchText.DataSource = dt
            cboSearchText.ValueMember = "ID"
            cboSearchText.DisplayMember = "SearchByText"
            ' Starting with no selection leaves SelectedValue empty, so no text-field condition is
            ' built until the user picks an item.
            cboSearchText.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        Finally

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Builds the list for the lookup-field search chooser. The IDs 1 to 7 and 9 are matched by
    ''' cboSearchCombo_SelectionChangeCommitted, which picks the list to load, and by the condition
    ''' switch in wp_Search. Closure uses 9, which filters on enqStatus_syscID.
    ''' </summary>
    Private Sub wp_FillSearch_Combo()
        Me.Cursor = Cursors.WaitCursor
        Dim dr As DataRow
        Dim dt = New DataTable
        Try
            dt.Columns.Add().ColumnName = "ID"
            dt.Columns.Add().ColumnName = "SearchByCombo"

            dr = dt.NewRow
            dr("ID") = 0
            dr("SearchByCombo") = "(none)"
            dt.Rows.Add(dr)
            dr = Nothing

            dr = dt.NewRow
            dr("ID") = 1
            dr("SearchByCombo") = "Customer"
            dt.Rows.Add(dr)
            dr = Nothing

            dr = dt.NewRow
            dr("ID") = 2
            dr("SearchByCombo") = "Customer Type"
            dt.Rows.Add(dr)
            dr = Nothing

            dr = dt.NewRow
            dr("ID") = 3
            dr("SearchByCombo") = "Region"
            dt.Rows.Add(dr)
            dr = Nothing

            dr = dt.NewRow
            dr("ID") = 4
            dr("SearchByCombo") = "Lead Type"
            dt.Rows.Add(dr)
            dr = Nothing

            dr = dt.NewRow
            dr("ID") = 5
            dr("SearchByCombo") = "Source"
            dt.Rows.Add(dr)
            dr = Nothing

            dr = dt.NewRow
            dr("ID") = 6
            dr("SearchByCombo") = "Priority"
            dt.Rows.Add(dr)
            dr = Nothing

            dr = dt.NewRow
            dr("ID") = 7
            dr("SearchByCombo") = "Stage"
            dt.Rows.Add(dr)
            dr = Nothing

            dr = dt.NewRow
            dr("ID") = 9
            dr("SearchByCombo") = "Closure"
            dt.Rows.Add(dr)
            dr = Nothing

            dt.DefaultView.Sort = "SearchByCombo ASC"
            dt = dt.DefaultView.ToTable
            cboSearchCombo.DataSource = dt
            cboSearchCombo.ValueMember = "ID"
            cboSearchCombo.DisplayMember = "SearchByCombo"
            cboSearchCombo.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        Finally

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Sets the headers, widths and read-only state of the grid by column index. It depends on the
    ''' 15-column order of the wp_Fill and wp_Search SELECTs, and must run after a table is bound so
    ''' that the columns exist.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Try
            ' Applies a bold 9 pt Tahoma font to the column headers only. The data cells keep the
            ' grid's own font.
            grdEnquiry.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)
            With grdEnquiry
                .Columns(0).HeaderText = "Lead No"
                .Columns(0).ReadOnly = True
                .Columns(0).Resizable = DataGridViewTriState.True
                .Columns(0).Width = 90
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(1).HeaderText = "Date"
                .Columns(1).ReadOnly = True
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).Width = 90
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' Index 2 is the formatted enquiry time, which is hidden. Only the date is shown.
                .Columns(2).Visible = False

                .Columns(3).HeaderText = "Name"
                .Columns(3).ReadOnly = True
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).Width = 120
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(4).HeaderText = "Contact Person"
                .Columns(4).ReadOnly = True
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).Width = 180
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).HeaderText = "Notes"
                .Columns(5).ReadOnly = True
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).Width = 90
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(6).HeaderText = "Amount"
                .Columns(6).ReadOnly = True
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).Width = 120
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns(7).HeaderText = "Won Amount"
                .Columns(7).ReadOnly = True
                .Columns(7).Resizable = DataGridViewTriState.True
                .Columns(7).Width = 120
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns(8).HeaderText = "Closure"
                .Columns(8).ReadOnly = True
                .Columns(8).Resizable = DataGridViewTriState.True
                .Columns(8).Width = 150
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                ' In the Starter and Business editions the reason column (usrChild name) is
                ' hidden. Every other edition shows it as "Reason".
                Select Case lg_Edition
                    Case PredefinedApplicationHavingOneEdition.StarterEdition, PredefinedApplicationHavingOneEdition.BusinessEdition
                        .Columns(9).Visible = False
                    Case Else
                        .Columns(9).HeaderText = "Reason"
                        .Columns(9).ReadOnly = True
                        .Columns(9).Resizable = DataGridViewTriState.True
                        .Columns(9).Width = 150
                        .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                End Select


                .Columns(10).HeaderText = "Closure Date"
                .Columns(10).ReadOnly = True
                .Columns(10).Resizable = DataGridViewTriState.True
                .Columns(10).Width = 120
                .Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(11).HeaderText = "Closure Notes"
                .Columns(11).ReadOnly = True
                .Columns(11).Resizable = DataGridViewTriState.True
                .Columns(11).Width = 120
                .Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                ' Only Enterprise shows the team column. In other editions, index 12 is the empty
                ' '' As Team placeholder and is hidden.
                If lg_Edition = PredefinedApplicationHavingOneEdition.EnterpriseEdition Then
                    .Columns(12).HeaderText = "Team"
                    .Columns(12).ReadOnly = True
                    .Columns(12).Resizable = DataGridViewTriState.True
                    .Columns(12).Width = 120
                    .Columns(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                Else
                    .Columns(12).Visible = False
                End If
                .Columns(13).HeaderText = "Assigned To"
                .Columns(13).ReadOnly = True
                .Columns(13).Resizable = DataGridViewTriState.True
                .Columns(13).Width = 120
                .Columns(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' Index 14 is the raw status ID. It stays in the table for filtering but is never
                ' shown.
                .Columns(14).Visible = False
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        End Try
    End Sub


    ''' <summary>
    ''' Enables or disables New and Save from the user's rights for the module that matches the
    ''' calling context. A profile ID of -1 skips the whole check, so the buttons keep their
    ''' designer state.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            If gl_ProfileID <> -1 Then
                Select Case CallingFrm
                    Case "My"
                        Call wf_CheckModuleRights(84, bw_Add, bw_Modify, bw_Delete)
                    Case "Team"
                        Call wf_CheckModuleRights(49, bw_Add, bw_Modify, bw_Delete)
                    Case "Organization"
                        Call wf_CheckModuleRights(13, bw_Add, bw_Modify, bw_Delete)
                End Select
                ' Add alone decides New, and sets Save to match it first.
                If bw_Add = False Then
                    Me.btnNew.Enabled = False
                    Me.btnSave.Enabled = False
                ElseIf bw_Add = True Then
                    Me.btnNew.Enabled = True
                    Me.btnSave.Enabled = True
                End If

                ' The second block changes Save only when both flags agree. With Add true and
                ' Modify false, Save stays enabled. With Add false and Modify true, Save stays
                ' disabled from the first block.
                If bw_Modify = False And bw_Add = False Then
                    Me.btnSave.Enabled = False
                ElseIf bw_Modify = True And bw_Add = True Then
                    Me.btnSave.Enabled = True
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        End Try
    End Sub

    ''' <summary>
    ''' After a row is clicked, Save follows only the Modify right. For example, a user with Add
    ''' true and Modify false sees Save enabled on load but disabled once a row is clicked.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()
        Try
            If gl_ProfileID <> -1 Then
                If bw_Modify = True Then
                    Me.btnSave.Enabled = True
                ElseIf bw_Modify = False Then
                    Me.btnSave.Enabled = False
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        End Try
    End Sub


    ''' <summary>
    ''' Binds a result with the full 15-column layout but no rows. The WHERE 1 &lt;&gt; 1 condition
    ''' is never true, so the query returns only the schema.
    ''' </summary>
    Private Sub wp_Fill_GridReOpen_Blank()
        Try
            Dim SQry As String = String.Empty
            If lg_Edition = PredefinedApplicationHavingOneEdition.EnterpriseEdition Then
                ' These SELECTs mirror the column lists in wp_Fill, so the empty grid has the same
                ' column indexes that wp_AddTableStyles expects.
                SQry = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & _
                 ", Enquiry.enqName,Enquiry.enqContactPerson, Enquiry.enqRemarks, Enquiry.enqAmount, " & _
                 " Enquiry.enqBookedAmount, sysChild.syscName, usrChild.usrcName, " & _
                 " Enquiry.enqStatusDate, Enquiry.enqStatusRemarks, Team.tName, Employee.empName,Enquiry.enqStatus_syscID FROM (((Enquiry LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID) " & _
                 "LEFT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID) " & _
                 "LEFT JOIN Employee ON Enquiry.empID = Employee.empID) " & _
                "LEFT JOIN Team ON Team.tID=Enquiry.tID " & _
                "WHERE 1 <> 1"
            Else
                SQry = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & _
                       ", Enquiry.enqName,Enquiry.enqContactPerson, Enquiry.enqRemarks, Enquiry.enqAmount, " & _
                       "Enquiry.enqBookedAmount, sysChild.syscName, usrChild.usrcName, " & _
                       " Enquiry.enqStatusDate, Enquiry.enqStatusRemarks, '' AS Team, Employee.empName, Enquiry.enqStatus_syscID FROM ((Enquiry LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID) " & _
                       "LEFT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID) " & _
                       "LEFT JOIN Employee ON Enquiry.empID = Employee.empID WHERE 1 <> 1"
            End If

            Me.grdEnquiry.DataSource = clsDataStore.Access.FillStatement(SQry)
            Me.grdEnquiry.ClearSelection()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        Finally

        End Try
    End Sub


    ''' <summary>
    ''' Applies the application-wide background colour to the form and to its toolbar.
    ''' </summary>
    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = gc_BackColor
            Me.TlStrip.BackColor = gc_BackColor
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Runs a filtered search. It rebuilds the same base query and scope filters as wp_Fill, hands
    ''' them to ClsConditionBuilder as the base, adds one condition per filled search control, and
    ''' binds the combined query. With showAll set to True, only the scope filters apply.
    ''' </summary>
    Private Sub wp_Search(Optional showAll As Boolean = False)
        Me.Cursor = Cursors.WaitCursor
        Dim SQry As String
        Try
            SQry = ""
            ' The builder collects the conditions added below. GetQuery later returns the base
            ' query combined with them.
            Dim obj = New ClsConditionBuilder
            If lg_Edition = PredefinedApplicationHavingOneEdition.EnterpriseEdition Then
                SQry = " SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & _
                ", Enquiry.enqName,Enquiry.enqContactPerson, Enquiry.enqRemarks, Enquiry.enqAmount, " & _
                 "Enquiry.enqBookedAmount, sysChild.syscName, usrChild.usrcName, " & _
                " Enquiry.enqStatusDate, Enquiry.enqStatusRemarks, Team.tName, Employee.empName, " & _
                "Enquiry.enqStatus_syscID FROM (((Enquiry LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID) " & _
                "LEFT JOIN usrChild ON " & _
                " Enquiry.enqReason_usrcID = usrChild.usrcID) LEFT JOIN Employee ON Enquiry.empID = Employee.empID) " & _
                "LEFT JOIN Team ON Team.tID=Enquiry.tID " & _
                "WHERE Enquiry.enqStatus_syscID<>0 "
            Else
                SQry = " SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & _
                ", Enquiry.enqName,Enquiry.enqContactPerson, Enquiry.enqRemarks, Enquiry.enqAmount, " & _
                "Enquiry.enqBookedAmount, sysChild.syscName, usrChild.usrcName, " & _
               " Enquiry.enqStatusDate, Enquiry.enqStatusRemarks, '' AS Team, Employee.empName,Enquiry.enqStatus_syscID " & _
               "FROM ((Enquiry LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID) " & _
               " LEFT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID) " & _
               " LEFT JOIN Employee ON Enquiry.empID = Employee.empID " & _
               "WHERE Enquiry.enqStatus_syscID<>0 "
            End If

            ' These scope filters match wp_Fill, so Show All and a search without criteria list
            ' the same leads as the initial fill.
            If lg_Edition = PredefinedApplicationHavingOneEdition.EnterpriseEdition Then
                Select Case CallingFrm
                    Case "My"
                        SQry &= " AND Enquiry.empID =" & Me.wl_Title_empID
                        If wl_Title_TeamID <> -1 Then
                            SQry &= " AND Enquiry.tID =" & Me.wl_Title_TeamID
                        End If
                    Case "Team"
                        If wl_Title_empID = 0 Then
                            SQry &= " AND Enquiry.tID =" & Me.wl_Title_TeamID
                        Else
                            SQry &= " AND Enquiry.tID =" & Me.wl_Title_TeamID
                            SQry &= " AND Enquiry.empID=" & Me.wl_Title_empID
                        End If
                    Case "Organization"
                        If wl_Title_empID = -1 And wl_Title_TeamID = -1 Then
                            SQry = SQry
                        ElseIf wl_Title_empID = 0 Then
                            SQry &= " AND Enquiry.tID =" & Me.wl_Title_TeamID
                        Else
                            SQry &= " AND Enquiry.tID =" & Me.wl_Title_TeamID
                            SQry &= " AND Enquiry.empID=" & Me.wl_Title_empID
                        End If
                End Select
            Else
                ' Here the check is "> 0", so both -1 and 0 mean "no employee filter". wp_Fill
                ' instead appends any value other than -1.
                If wl_Title_empID > 0 Then
                    SQry &= " and Enquiry.Empid = " & wl_Title_empID
                End If
            End If
            ' BaseQuery already holds a WHERE clause with the status and scope filters. The
            ' conditions added next are combined with it by the builder.
            obj.BaseQuery = SQry
            If Not showAll Then
                If Not txtSearchName.Text = "" Then
                    ' A rejected string shows an error on the text box and leaves the subroutine.
                    ' The grid keeps its current rows, and btnSearch_Click restores the arrow
                    ' cursor afterwards.
                    If HasSpecialChr(txtSearchName.Text) Then
                        errReopen.SetError(txtSearchName, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                        Exit Sub
                    Else
                        errReopen.SetError(txtSearchName, "")
                    End If
                    ' Doubling single quotes keeps the text a valid SQL string literal. The name
                    ' is matched with Contains on enqName.
                    obj.Add("enqName", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchName.Text.Replace("'", "''"), Nothing, True)

                Else
                    errReopen.SetError(txtSearchName, "")

                End If
                If Not txtSearchValue.Text = "" Then
                    If HasSpecialChr(txtSearchValue.Text) Then
                        errReopen.SetError(txtSearchValue, "A search string cannot contain any of the following characters:" & vbNewLine & "',*,[,]")
                        Exit Sub
                    Else
                        errReopen.SetError(txtSearchValue, "")

                    End If
                    ' SelectedValue holds the ID stored as text by wp_FillSearch_Text, and each
                    ' case adds a Contains condition on the matching Enquiry column. With ID 0
                    ' "(none)", or no selection, no case matches and no condition is added.
                    Select Case cboSearchText.SelectedValue

                        Case 1
                            obj.Add("Enquiry.enqContactPerson", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        Case 2
                            obj.Add("Enquiry.enqAddress", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        Case 3
                            obj.Add("Enquiry.enqTelephone", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        Case 4
                            obj.Add("Enquiry.enqMoblie", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        Case 5
                            obj.Add("Enquiry.enqEmail", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        Case 6
                            obj.Add("Enquiry.enqWebsite", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        Case 7
                            obj.Add("Enquiry.enqRefferredBy", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        Case 8
                            obj.Add("Enquiry.enqRemarks", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)

                    End Select
                End If

                ' A lookup condition is added only when a value has actually been picked. The fill
                ' routines reset SelectedIndex to -1, which leaves SelectedValue as Nothing. The
                ' chosen ID is then compared for equality on the column that matches the chosen
                ' field.
                If Not IsNothing(cboSearchValue.SelectedValue) Then
                    Select Case cboSearchCombo.SelectedValue
                        Case 1
                            obj.Add("Enquiry.cusID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                        Case 2
                            obj.Add("Enquiry.enqCustType_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                        Case 3
                            obj.Add("Enquiry.enqRegion_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                        Case 4
                            obj.Add("Enquiry.enqType_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                        Case 5
                            obj.Add("Enquiry.enqSource_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                        Case 6
                            obj.Add("Enquiry.enqPriority_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                        Case 7
                            obj.Add("Enquiry.enqStage_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                        Case 8
                            obj.Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                        Case 9
                            obj.Add("Enquiry.enqStatus_syscID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                    End Select

                End If
            End If
            ' Combines the base query with the conditions. The ORDER BY has to come after this
            ' step so that it follows the last condition.
            SQry = obj.GetQuery
            SQry &= " ORDER BY Enquiry.EnqId DESC"
            Me.grdEnquiry.DataSource = clsDataStore.Access.FillStatement(SQry)
            grdEnquiry.ClearSelection()
            ' Re-applied after binding so that the headers and widths match the newly bound table.
            wp_AddTableStyles()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Reloads the scoped list through wp_Fill, without any search conditions.
    ''' </summary>
    Private Sub wp_ShowAll()
        Me.Cursor = Cursors.WaitCursor
        Try

            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        Finally
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Adjusts the search box for the edition. Only the Business edition changes the layout: it
    ''' hides the text-field and lookup search, keeps the name search, and moves the buttons to
    ''' close the gap.
    ''' </summary>
    Private Sub wp_SetControlEdition()
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case lg_Edition
                Case PredefinedApplicationHavingOneEdition.BusinessEdition
                    Me.lblSearchCombo.Visible = False
                    Me.cboSearchCombo.Visible = False
                    Me.cboSearchValue.Visible = False
                    Me.lblSearchText.Visible = False
                    Me.cboSearchText.Visible = False
                    Me.txtSearchValue.Visible = False
                    ' These fixed coordinates and sizes only make sense once the other search
                    ' controls are hidden.
                    Me.txtSearchName.Location = New System.Drawing.Point(85, 14)
                    Me.btnSearch.Location = New System.Drawing.Point(118, 49)
                    Me.btnShowAll.Location = New System.Drawing.Point(208, 49)
                    ' The height is set while the box is expanded, and the box is then collapsed
                    ' again, so it starts folded.
                    Me.ReopenSearchBox.Width = 312
                    Me.ReopenSearchBox.Expanded = True
                    Me.ReopenSearchBox.Height = 118
                    Me.ReopenSearchBox.Expanded = False
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            wp_Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Closing raises the Closing event, where the form releases its global references.
    ''' </summary>
    Private Sub wp_Close()
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        End Try
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            wp_ReOpenEnquiry()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Re-opens the selected lead. It first checks that a lead is selected and still closed, and
    ''' checks whether its employee is active. It then, in one transaction, resets the lead's status
    ''' and closure and payment fields and deletes the lead's product lines. Finally it clears the
    ''' screen and refills the grid.
    ''' </summary>
    Private Sub wp_ReOpenEnquiry()
        Dim SStatus As Long
        Dim bwEmpStatus As Boolean
        Dim SEmp, SQry As String
        Dim wl_empID As Long
        Dim wo_Enq_Trans As New clsDataStore.Access.Transaction
        Try
            If Not wl_EnqID = 0 Then
                ' Reads the status again from the database rather than trusting the grid, because
                ' the lead may have been re-opened elsewhere since the list was loaded.
                SQry = "SELECT EnqStatus_syscID FROM Enquiry WHERE EnqID = " & wl_EnqID
                SStatus = clsDataStore.Access.GetSingleValue(SQry)
                ' Only a status greater than 0 counts as closed. A status of 0 means the lead is
                ' already open and is handled by the Else branch.
                If SStatus > 0 Then
                    SEmp = "SELECT empID FROM Enquiry WHERE EnqID = " & wl_EnqID
                    wl_empID = clsDataStore.Access.GetSingleValue(SEmp)
                    ' The active flag of the lead's current employee decides whether the lead
                    ' keeps its owner once it is re-opened.
                    SEmp = "SELECT empIsActive FROM Employee WHERE empID = " & wl_empID
                    bwEmpStatus = clsDataStore.Access.GetSingleValue(SEmp)
                    If bwEmpStatus = False Then
                        ' An inactive employee is replaced with 0, so the UPDATE below stores
                        ' empID 0 and the lead becomes unassigned, as the later message reports.
                        wl_empID = 0
                    End If
                    ' The UPDATE and the DELETE run in one transaction, so a failure in either one
                    ' rolls both back in the Catch.
                    wo_Enq_Trans.BeginTransaction()
                    ' Setting the status to 0 marks the lead as open. The same statement clears
                    ' the follow-up, closure, reason, booked amount, remarks, payment and
                    ' incentive fields, and writes the employee chosen above.
                    wo_Enq_Trans.UpdateStatement("UPDATE Enquiry SET EnqStatus_syscID=0,enqNextFupDate=NULL," & _
                                                "enqNextFupTime=NULL,enqNextFupRemarks='' ,enqBookedAmount=0," & _
                                                "enqReason_usrcID=0,enqStatusDate=NULL,enqRemarks='',Empid=" & wl_empID & _
                                                ",enqPaymentType_usrcID=0,enqBankName='',enqChequeNo='',enqAmountPaid=0," & _
                                                " enqPaymentDate=NULL,enqPaymentRemark='',enqIncentive=0,enqStatusRemarks=''" & _
                                                " WHERE EnqID = " & wl_EnqID)
                    ' Deletes the lead's product lines along with the closure data.
                    wo_Enq_Trans.DeleteStatement("DELETE FROM OrderProduct WHERE enqID=" & wl_EnqID)
                    wo_Enq_Trans.CommitTransaction()
                    If bwEmpStatus = False Then
                        MsgBox("Lead re-opened" & vbNewLine & "Employee is inactive, hence lead is marked as unassigned.", MsgBoxStyle.Information, gs_ProjectTitle)
                    Else
                        MsgBox("Lead re-opened.", MsgBoxStyle.Information, gs_ProjectTitle)
                    End If
                    ' wp_Clear resets the selection and rights, and wp_Fill then reloads the list,
                    ' which no longer includes the re-opened lead because its status is now 0.
                    wp_Clear()
                    wp_Fill()
                Else
                    ' Status 0 means the lead is already open. The lead-number box is cleared, but
                    ' wl_EnqID keeps its value.
                    MsgBox("Sorry! Lead is already opened.", MsgBoxStyle.Information, gs_ProjectTitle)
                    txtEnquiryNo.Text = ""
                End If
            Else
                MsgBox("Please select lead to be re-open.", MsgBoxStyle.Exclamation, gs_ProjectTitle)
                errReopen.SetError(grdEnquiry, "Please select lead to be re-open.")
            End If
        Catch ex As Exception
            ' Any failure after BeginTransaction undoes the pending UPDATE and DELETE before the
            ' message is shown.
            wo_Enq_Trans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
            SQry = Nothing
        End Try
    End Sub


    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            wp_Refresh()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        End Try
    End Sub
    ''' <summary>
    ''' Forgets the selection and any lookup result, clears both error markers and reloads the
    ''' scoped list. It is used by the New button and by Ctrl+R.
    ''' </summary>
    Private Sub wp_Refresh()
        Try

            Me.txtEnquiryNo.Text = ""
            Me.wl_EnqID = 0
            grdEnquiry.ClearSelection()
            dt_Enquiry = Nothing
            errReopen.SetError(grdEnquiry, "")
            errReopen.SetError(txtEnquiryNo, "")
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        End Try
    End Sub
    ''' <summary>
    ''' Releases the form references held for this calling context. ObjFrmReOpenEnquiry is cleared
    ''' whatever the context, and one more reference is cleared to match CallingFrm.
    ''' </summary>
    Private Sub frmReOpenEnquiry_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ObjectForm.ObjFrmReOpenEnquiry = Nothing
            Select Case CallingFrm
                Case "My"
                    go_frmReOpen_My = Nothing
                Case "Team"
                    ObjectForm.ObjFrmReOpenEnquiry_Team = Nothing
                Case "Organization"
                    ObjectForm.ObjFrmReOpenEnquiry_Org = Nothing
            End Select
            dt_Enquiry = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        End Try

    End Sub

    ''' <summary>
    ''' Each time the client size changes, the window title is set again through gp_SetFormTitle,
    ''' using the caption for the calling context. A context outside the three known strings passes
    ''' an empty caption.
    ''' </summary>
    Private Sub frmReOpenEnquiry_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        Me.Cursor = Cursors.WaitCursor
        Dim sCaption As String = ""
        Try
            Select Case CallingFrm
                Case "My"
                    sCaption = "My ReOpen"
                Case "Team"
                    sCaption = "Team ReOpen"
                Case "Organization"
                    sCaption = "Organization ReOpen"
            End Select
            gp_SetFormTitle(Me, sCaption)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Handles keyboard shortcuts. Escape asks for confirmation before closing. Ctrl+O re-opens the
    ''' selected lead, Ctrl+R refreshes and Ctrl+F toggles the search box, and each of these runs
    ''' only while its button is both enabled and visible.
    ''' </summary>
    Private Sub frmReOpenEnquiry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            'Set up esc to close the form.
            If e.KeyValue = Keys.Escape Then
                Dim i As Long
                ' MsgBox returns a MsgBoxResult, which is stored in a Long and compared with
                ' vbYes.
                i = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, gs_ProjectTitle)
                If i = vbYes Then
                    wp_Close()
                End If
            End If
            If e.Control Then
                ' KeyData includes the modifier keys, so each Case combines Control with the
                ' letter. Ctrl+Shift+O, for example, matches none of them.
                Select Case CType(e.KeyData, System.Windows.Forms.Keys)
                    Case Keys.Control Or Keys.O
                        If btnSave.Enabled = True And btnSave.Visible = True Then
                            wp_ReOpenEnquiry()
                        End If
                    Case Keys.Control Or Keys.R
                        If btnNew.Enabled = True And btnNew.Visible = True Then
                            wp_Refresh()
                        End If
                    Case Keys.Control Or Keys.F
                        If btnSave.Enabled = True And btnSave.Visible = True Then
                            wp_ShowSearch()
                        End If
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        End Try

    End Sub


    ''' <summary>
    ''' The calls run in a fixed order. The title scope is set first because the rights check, the
    ''' fill and the title all read it. Rights come next and the fill follows. Table styles need the
    ''' columns that the fill creates. The edition layout, icon and search lists come last.
    ''' </summary>
    Private Sub frmReOpenEnquiry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Icon = My.Resources.ST_Bg_Icon
            ' The caption is emptied here. The size-change handler sets the window title later
            ' through gp_SetFormTitle.
            Me.Text = ""
            wp_set_Title_onLoad()
            wp_CheckRightsOnLoad()
            wp_Fill()
            wp_AddTableStyles()
            wp_SetControlEdition()
            wp_SetIcon()
            wp_FillSearch_Combo()
            wp_FillSearch_Text()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

    ''' <summary>
    ''' When Enter is pressed in the lead-number box, the grid is replaced with that one lead if it
    ''' is closed and visible to the user. This lookup returns its own 11-column layout, in a
    ''' different order from wp_Fill, and table styles are not re-applied afterwards.
    ''' </summary>
    Private Sub txtEnquiryNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEnquiryNo.KeyPress
        Dim SQry As String = String.Empty
        ' Character code 13 is Enter. Every other key passes through untouched.
        If Asc(e.KeyChar) = 13 Then
            Try
                If Not Me.txtEnquiryNo.Text = "" Then
                    Select Case CallingFrm
                        Case "Team"
                            ' For Team, the first SELECT finds the lead among teams whose
                            ' Team.empID is the current user. GROUP BY merges the duplicate rows
                            ' produced by the TeamEmployee join. UNION ALL then adds the lead when
                            ' it belongs to the user directly, so a lead that matches both parts
                            ' appears twice. Val reads the leading number of the text, so "12abc"
                            ' gives 12 and "abc" gives 0.
                            SQry = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & _
                            ", Enquiry.enqName, sysChild.syscName, usrChild.usrcName, " & _
                            " Enquiry.enqStatusDate, Enquiry.enqRemarks, Employee.empName, Enquiry.enqBookedAmount,Enquiry.enqStatus_syscID" & _
                            " FROM ((((Enquiry LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID)" & _
                            " LEFT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID)" & _
                            " LEFT JOIN TeamEmployee ON Enquiry.empID = TeamEmployee.empID)" & _
                            " LEFT JOIN Team ON Team.tID = TeamEmployee.tID) " & _
                            " LEFT JOIN Employee ON Enquiry.empID = Employee.empID " & _
                            "WHERE Enquiry.enqStatus_syscID <> 0 " & _
                            " AND Team.empID = " & CLng(gl_EmpID) & _
                            " AND Enquiry.enqID = " & Val(Me.txtEnquiryNo.Text) & _
                             " GROUP BY Enquiry.enqID, Enquiry.enqDate," & "Enquiry.enqTime" & _
                            ",Enquiry.enqName, sysChild.syscName, usrChild.usrcName, " & _
                            "Enquiry.enqStatusDate,  Enquiry.enqRemarks, Employee.empName, Enquiry.enqBookedAmount, Enquiry.enqStatus_syscID UNION ALL " & _
                           " SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & _
                            ", Enquiry.enqName, sysChild.syscName, usrChild.usrcName, " & _
                            " Enquiry.enqStatusDate, Enquiry.enqRemarks, Employee.empName, Enquiry.enqBookedAmount,Enquiry.enqStatus_syscID" & _
                            " FROM ((Enquiry LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID)" & _
                            " LEFT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID)" & _
                            " LEFT JOIN Employee ON Enquiry.empID = Employee.empID " & _
                            "WHERE Enquiry.enqStatus_syscID <> 0 " & _
                            " AND Enquiry.empID = " & CLng(gl_EmpID) & _
                            " AND Enquiry.enqID = " & Val(Me.txtEnquiryNo.Text) & _
                            " ORDER BY Enquiry.EnqId DESC"


                        Case "Organization"
                            ' For Organization, any closed lead with that number is returned, with
                            ' no team or employee restriction.
                            SQry = "SELECT Enquiry.enqID, Enquiry.enqDate," & ClsFieldParser.FormatTimeField("Enquiry.enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & _
                            ", Enquiry.enqName, sysChild.syscName, usrChild.usrcName, " & _
                            " Enquiry.enqStatusDate, Enquiry.enqRemarks, Employee.empName, Enquiry.enqBookedAmount,Enquiry.enqStatus_syscID" & _
                            " FROM ((Enquiry LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID)" & _
                            " LEFT JOIN usrChild ON  Enquiry.enqReason_usrcID = usrChild.usrcID)" & _
                            " LEFT JOIN Employee ON Enquiry.empID = Employee.empID " & _
                            "WHERE Enquiry.enqID=" & Val(Me.txtEnquiryNo.Text) & _
                            " AND Enquiry.enqStatus_syscID>0"
                    End Select
                    ' The result replaces dt_Enquiry, but it is bound to the grid only when at
                    ' least one row came back. With no rows, the grid keeps showing the previous
                    ' list while the message explains why.
                    Me.dt_Enquiry = clsDataStore.Access.FillStatement(SQry)
                    If Me.dt_Enquiry.Rows.Count > 0 Then
                        Me.grdEnquiry.DataSource = Me.dt_Enquiry
                    Else
                        MsgBox("Cannot Find Lead No." & vbNewLine & vbNewLine & _
                                "It could be due to any of the following reasons" & vbNewLine & _
                                "- Lead does not exists" & vbNewLine & _
                                "- Lead is already open" & vbNewLine & _
                                "- You do not not have sufficient privileages to access the lead details", MsgBoxStyle.Information, gs_ProjectTitle)
                        errReopen.SetError(txtEnquiryNo, "Cannot find Lead No.")
                        Me.txtEnquiryNo.Text = ""
                    End If
                Else
                    MsgBox("Please Enter Lead No.", MsgBoxStyle.Information)
                    errReopen.SetError(txtEnquiryNo, "Please Enter Lead No.")
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
                SQry = Nothing
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Stores the clicked row's lead number and re-applies the Modify-based rule for Save before
    ''' reading the row.
    ''' </summary>
    Private Sub grdEnquiry_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdEnquiry.CellClick
        Try
            wp_CheckRightsOnGridClick()
            ' A row index of -1 is the header row. Clicking it still updates Save but does not
            ' change the selection.
            If Me.grdEnquiry.RowCount > 0 AndAlso e.RowIndex >= 0 Then
                ' Cell 0 holds enqID in every layout that can be bound to the grid, including the
                ' lookup result. The value is widened to Long.
                wl_EnqID = Me.grdEnquiry.CurrentRow.Cells(0).Value
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        End Try
    End Sub

    Public Sub New()
        InitializeComponent()
        ' The custom renderer is attached right after InitializeComponent, so the toolbar is drawn
        ' with it from the first paint.
        TlStrip.Renderer = New ClsToolbarRenderer
    End Sub

    Private Sub btnShowSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowSearch.Click
        Try
            wp_ShowSearch()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        End Try
    End Sub

    ''' <summary>
    ''' Toggles the floating search box. When showing it, the box is expanded, placed 600 pixels
    ''' left of the toolbar's right edge and 10 below its top, and focus goes to the name field. For
    ''' example, a toolbar whose right edge is at 1200 and top at 0 puts the box at (600, 10).
    ''' </summary>
    Private Sub wp_ShowSearch()
        Me.Cursor = Cursors.WaitCursor
        Try
            If Me.ReopenSearchBox.Visible = False Then
                Me.ReopenSearchBox.Visible = True
                Me.ReopenSearchBox.Expanded = True
                Me.ReopenSearchBox.Location = New Point(TlStrip.Right - 600, TlStrip.Top + 10)
                Me.txtSearchName.Focus()
            Else
                Me.ReopenSearchBox.Visible = False
                Me.grdEnquiry.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Records where inside the box the left button went down. MouseMove uses this point to drag
    ''' the box.
    ''' </summary>
    Private Sub ReopenSearchBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ReopenSearchBox.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                ll_mloc = e.Location
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        End Try
    End Sub

    Private Sub ReopenSearchBox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ReopenSearchBox.MouseMove
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                ' The box moves by the distance between the current pointer position and the
                ' anchor. Because the box moves with the pointer, the pointer stays at the same
                ' spot inside it. For example, with the anchor at (10, 8) and the pointer now at
                ' (25, 12), the box moves 15 right and 4 down.
                ReopenSearchBox.Location += e.Location - ll_mloc
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        End Try

    End Sub

    ''' <summary>
    ''' Show All goes through wp_Search with showAll set to True. This keeps only the scope filters
    ''' and also re-applies the table styles, which wp_Fill does not do.
    ''' </summary>
    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Search(True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim SQry As String = String.Empty
        Try
            wp_Search()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        End Try
        ' Restores the arrow cursor even when wp_Search returned early on a rejected search
        ' string.
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub cboSearchText_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSearchText.SelectionChangeCommitted
        Me.Cursor = Cursors.WaitCursor
        Try
            ' "(none)" has ID 0. It disables and greys the value box and empties it, so wp_Search
            ' adds no text condition, because it skips empty text.
            Select Case Me.cboSearchText.SelectedValue

                Case 0
                    Me.txtSearchValue.Enabled = False
                    Me.txtSearchValue.BackColor = Color.WhiteSmoke
                    Me.txtSearchValue.Text = ""
                Case Else
                    Me.txtSearchValue.Enabled = True
                    Me.txtSearchValue.BackColor = Color.White
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub cboSearchCombo_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSearchCombo.SelectionChangeCommitted
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Picking "(none)" disables the value combo and clears its selection, so wp_Search
            ' sees Nothing and adds no lookup condition.
            Select Case Me.cboSearchCombo.SelectedValue
                Case 0
                    Me.cboSearchValue.Enabled = False
                    Me.cboSearchValue.SelectedIndex = -1
                Case Else
                    Me.cboSearchValue.Enabled = True
            End Select
            ' Loads the value list for the chosen field. Every loader resets the selection, so a
            ' value picked for an earlier field is not carried over to the new one.
            Select Case Me.cboSearchCombo.SelectedValue
                Case 1
                    wp_FillSearch_CustomerName()
                Case 2
                    wp_FillSearch_CustomerType()
                Case 3
                    wp_FillSearch_Region()
                Case 4
                    wp_FillSearch_LeadType()
                Case 5
                    wp_FillSearch_Source()
                Case 6
                    wp_FillSearch_Priority()
                Case 7
                    wp_FillSearch_LeadStage()
                Case 8
                    wp_FillSearch_AssignedTo()
                Case 9
                    wp_FillSearch_Closure()
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Lists active customers by name. cusID is the value that wp_Search compares with
    ''' Enquiry.cusID.
    ''' </summary>
    Private Sub wp_FillSearch_CustomerName()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim sQry As String = "SELECT cusID,cusName FROM Customer" & _
                                " WHERE cusIsActive=" & ClsValueParser.BooleanValue(True) & _
                                " ORDER BY cusName"
            Me.cboSearchValue.DataSource = clsDataStore.Access.FillStatement(sQry)
            Me.cboSearchValue.ValueMember = "cusID"
            Me.cboSearchValue.DisplayMember = "cusName"
            Me.cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' This loader and the ones after it read usrChild rows under a fixed parent ID, one per lookup
    ''' field. Only active entries are listed, ordered by name, and usrcID is matched against the
    ''' corresponding Enquiry column in wp_Search.
    ''' </summary>
    Private Sub wp_FillSearch_CustomerType()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim sqry As String = "SELECT usrcID,usrcName FROM usrChild" & _
                    " WHERE usrpID= " & 1 & _
                    " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & _
                     "  ORDER BY usrcName"
            Me.cboSearchValue.DataSource = clsDataStore.Access.FillStatement(sqry)
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.DisplayMember = "usrcName"
            cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_FillSearch_Region()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim sqry As String = "SELECT usrcID,usrcName FROM usrChild" & _
                    " WHERE usrpID= " & 8 & _
                    " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & _
                     "  ORDER BY usrcName"
            Me.cboSearchValue.DataSource = clsDataStore.Access.FillStatement(sqry)
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.DisplayMember = "usrcName"
            cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub wp_FillSearch_Source()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim sqry As String = "SELECT usrcID,usrcName FROM usrChild" & _
                    " WHERE usrpID= " & 2 & _
                    " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & _
                     "  ORDER BY usrcName"
            Me.cboSearchValue.DataSource = clsDataStore.Access.FillStatement(sqry)
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.DisplayMember = "usrcName"
            cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub wp_FillSearch_Priority()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim sqry As String = "SELECT usrcID,usrcName FROM usrChild" & _
                    " WHERE usrpID= " & 11 & _
                    " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & _
                     "  ORDER BY usrcName"
            Me.cboSearchValue.DataSource = clsDataStore.Access.FillStatement(sqry)
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.DisplayMember = "usrcName"
            cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub wp_FillSearch_LeadStage()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim sQry As String = "SELECT usrcID,usrcName FROM usrChild" & _
                    " WHERE usrpID= " & 12 & _
                    " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & _
                     "  ORDER BY usrcName"
            Me.cboSearchValue.DataSource = clsDataStore.Access.FillStatement(sQry)
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.DisplayMember = "usrcName"
            cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_FillSearch_LeadType()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim SQry As String = "SELECT usrcID, usrcName from usrChild" & _
                                 " Where usrpID = " & 10 & _
                                 " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & _
                                 " ORDER BY usrcName ASC"
            Me.cboSearchValue.DataSource = clsDataStore.Access.FillStatement(SQry)
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.DisplayMember = "usrcName"
            cboSearchValue.SelectedIndex = -1
            SQry = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Closure values come from sysChild instead, under parent ID 1. Their syscID is compared with
    ''' Enquiry.enqStatus_syscID, the same column that marks a lead as closed.
    ''' </summary>
    Private Sub wp_FillSearch_Closure()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim SQry As String = "SELECT syscID, syscName from sysChild" & _
                                 " Where syspID = " & 1 & _
                                 " AND syscIsActive = " & ClsValueParser.BooleanValue(True) & _
                                 " ORDER BY syscName ASC"
            Me.cboSearchValue.DataSource = clsDataStore.Access.FillStatement(SQry)
            cboSearchValue.ValueMember = "syscID"
            cboSearchValue.DisplayMember = "syscName"
            cboSearchValue.SelectedIndex = -1
            SQry = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Lists active employees, whose empID would be matched against Enquiry.empID.
    ''' </summary>
    Private Sub wp_FillSearch_AssignedTo()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim sqry As String = "SELECT empID,empName from Employee" & _
                                 " WHERE empIsActive =" & ClsValueParser.BooleanValue(True) & _
                                 " ORDER BY Employee.empName "
            Me.cboSearchValue.DataSource = clsDataStore.Access.FillStatement(sqry)
            cboSearchValue.ValueMember = "empID"
            cboSearchValue.DisplayMember = "empName"
            cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnSearchClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchClose.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Only hides the box. Its field values stay as they were and are used again the next
            ' time the user searches.
            Me.ReopenSearchBox.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnSearchClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearchClose.MouseHover
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The close button's text turns red while the pointer hovers over it, and MouseLeave
            ' sets it back to black.
            Me.btnSearchClose.ForeColor = Color.Firebrick
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnSearchClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearchClose.MouseLeave
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.btnSearchClose.ForeColor = Color.Black
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#Region "Set Titles"
    ''' <summary>
    ''' Sets the starting scope before anything is loaded. "My" uses the logged-in employee with all
    ''' teams, "Team" uses the first team the user leads, and "Organization" starts with everything
    ''' (-1, -1). Outside Enterprise, only Organization sets -1. The other contexts keep the field
    ''' default of 0, which wp_Fill then appends as an employee filter.
    ''' </summary>
    Private Sub wp_set_Title_onLoad()
        Me.Cursor = Cursors.WaitCursor
        Try
            If lg_Edition = PredefinedApplicationHavingOneEdition.EnterpriseEdition Then
                Select Case CallingFrm
                    Case "My"
                        Me.wl_Title_empID = gl_EmpID
                        Me.ws_Title_empName = gs_EmployeeName
                        ' The employee's no-team flag is copied so the "My" title dialog can be
                        ' opened with the same setting.
                        Me.wb_Title_Employee_ShowNoTeam = gb_Employee_ShowNoTeam
                        Me.wl_Title_TeamID = -1
                        Me.ws_Title_TeamName = " - ALL - "
                    Case "Team"
                        wp_set_Team_FirstTeam()
                    Case "Organization"
                        Me.wl_Title_TeamID = -1
                        Me.wl_Title_empID = -1
                End Select
            Else
                ' Editions other than Enterprise have no team scope, so only the employee ID is
                ' set.
                If CallingFrm = "Organization" Then
                    wl_Title_empID = -1
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        End Try
    End Sub
    ''' <summary>
    ''' Counts the active teams the logged-in employee belongs to. Both branches set the team ID to
    ''' -1, so the count changes only the label, which is " - NO TEAM - " when there are none.
    ''' </summary>
    Private Sub wp_set_My_FirstTeam()
        Dim dt_Team As New DataTable
        Dim lTeam_Count As Long
        Dim sCount_Team As String
        Me.Cursor = Cursors.WaitCursor
        Try
            sCount_Team = " SELECT Count(t.tID) " & _
                " from Team t LEFT JOIN TeamEmployee temp ON temp.tID=t.tID " & _
                " WHERE temp.empID = " & gl_EmpID & _
                " And t.tIsActive = " & ClsValueParser.BooleanValue(True)
            lTeam_Count = clsDataStore.Access.GetSingleValue(sCount_Team)
            If lTeam_Count = 0 Then
                Me.wl_Title_TeamID = -1
                Me.ws_Title_TeamName = " - NO TEAM - "
            Else
                Me.wl_Title_TeamID = -1
                Me.ws_Title_TeamName = " - ALL - "
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Picks the active team led by the current user whose name comes first alphabetically, and
    ''' starts the Team view with all of that team's employees (employee ID 0).
    ''' </summary>
    Private Sub wp_set_Team_FirstTeam()
        Dim dt_Team As New DataTable
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim sQry As String = "SELECT Top 1 tID,tName from Team " & _
                                 "WHERE empID=" & gl_EmpID & _
                                 " AND tIsActive =" & ClsValueParser.BooleanValue(True) & _
                                 " order by tName "
            dt_Team = clsDataStore.Access.FillStatement(sQry)
            ' Rows(0) throws when the user leads no active team. The Catch then shows the message,
            ' and the scope fields keep their defaults.
            Me.wl_Title_TeamID = dt_Team.Rows(0)("tID")
            Me.ws_Title_TeamName = dt_Team.Rows(0)("tName")
            Me.wl_Title_empID = 0
            Me.ws_Title_empName = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

    ''' <summary>
    ''' Clicking the title opens the scope dialog for the calling context, preloaded with the
    ''' current team and employee. Only when the dialog ends with OK are the returned IDs and names
    ''' copied back, followed by a refresh of the title and the grid. The dialog is disposed in
    ''' either case.
    ''' </summary>
    Private Sub tsptitle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsptitle.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If lg_Edition = PredefinedApplicationHavingOneEdition.EnterpriseEdition Then
                Select Case CallingFrm
                    Case "My"
                        Dim go_frmSetTitle As New frmSetTitleMy
                        ' The "My" dialog can change only the team. The employee always stays the
                        ' logged-in user.
                        go_frmSetTitle.pTeamID = Me.wl_Title_TeamID
                        go_frmSetTitle.pEmpShowNoTeam = Me.wb_Title_Employee_ShowNoTeam
                        go_frmSetTitle.ShowDialog()
                        If go_frmSetTitle.pIsOkAction = True Then
                            Me.wl_Title_TeamID = go_frmSetTitle.pTeamID
                            Me.ws_Title_TeamName = go_frmSetTitle.pTeamName
                            wp_SetIcon()
                            wp_Fill()
                        End If
                        go_frmSetTitle.Dispose()
                        go_frmSetTitle = Nothing
                    Case "Team"
                        Dim go_frmSetTitle As New frmSetTitleTeam
                        go_frmSetTitle.pTeamID = Me.wl_Title_TeamID
                        go_frmSetTitle.pEmpID = Me.wl_Title_empID
                        go_frmSetTitle.ShowDialog()
                        If go_frmSetTitle.pIsOkAction = True Then
                            Me.wl_Title_TeamID = go_frmSetTitle.pTeamID
                            Me.ws_Title_TeamName = go_frmSetTitle.pTeamName
                            ' In the Team dialog an employee ID of 0 keeps the whole-team view,
                            ' matching the filters in wp_Fill.
                            Me.wl_Title_empID = go_frmSetTitle.pEmpID
                            Me.ws_Title_empName = go_frmSetTitle.pEmpName
                            wp_SetIcon()
                            wp_Fill()
                        End If
                        go_frmSetTitle.Dispose()
                        go_frmSetTitle = Nothing
                    Case "Organization"
                        Dim go_frmSetTitle As New frmSetTitleOrganization
                        go_frmSetTitle.pTeamID = Me.wl_Title_TeamID
                        go_frmSetTitle.pEmpID = Me.wl_Title_empID
                        go_frmSetTitle.ShowDialog()
                        If go_frmSetTitle.pIsOkAction = True Then
                            Me.wl_Title_empID = go_frmSetTitle.pEmpID
                            Me.ws_Title_empName = go_frmSetTitle.pEmpName
                            ' The Organization dialog also returns the no-team flag, which is kept
                            ' so it can be passed to the dialog again later.
                            Me.wb_Title_Employee_ShowNoTeam = go_frmSetTitle.pEmpShowNoTeam
                            Me.wl_Title_TeamID = go_frmSetTitle.pTeamID
                            Me.ws_Title_TeamName = go_frmSetTitle.pTeamName
                            wp_SetIcon()
                            wp_Fill()
                        End If
                        go_frmSetTitle.Dispose()
                        go_frmSetTitle = Nothing
                End Select
            Else
                If CallingFrm = "Organization" Then
                    ' Outside Enterprise only Organization offers a scope dialog, and that dialog
                    ' chooses just the employee.
                    Dim go_frmSetTitle As New frmSetTitleOrganization_Others
                    go_frmSetTitle.pEmpID = Me.wl_Title_empID
                    go_frmSetTitle.ShowDialog()
                    If go_frmSetTitle.pIsOkAction = True Then
                        Me.wl_Title_empID = go_frmSetTitle.pEmpID
                        Me.ws_Title_empName = go_frmSetTitle.pEmpName
                        wp_SetIcon()

                        wp_Fill()
                    End If
                    go_frmSetTitle.Dispose()
                    go_frmSetTitle = Nothing
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, gs_ProjectTitle)
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
End Class
