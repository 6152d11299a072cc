' Shows the open leads (Enquiry rows with enqStatus_syscID = 0) in a grid and lets the user close
' the selected lead through frmUpdateEnquiry or open its details. The CallingFrm value ("My",
' "Team", "Coordinator" or "Organization") and lg_Edition choose the query, the title, the icon
' and the rights module, so CallingFrm must be set before the form loads. On load,
' wp_set_Title_onLoad seeds the shared title fields (employee and team), which wp_SetIcon shows
' and which wp_Fill and wp_Search turn into WHERE filters. tsptitle_Click changes those fields
' through a dialog and then refreshes the title and the grid. Each action that changes a lead
' refills the grid and resets the remembered selection.
Imports Microsoft.Office.Interop
Imports System.ComponentModel
Imports System.Data.OleDb
Imports QT_ClsCommon.ClsFieldParser
Imports QT_ClsCommon.ClsValueParser
Imports QT_ClsCrystalReportManager
Imports QT_ClsDatastore
Imports QT_Templates
Public Class frmEnquiryStatus
    Implements ITransaction
    ''' <summary>
    ''' Selected lead ID, kept as text. Grid clicks, wp_CloseLead and wp_View set it, and every
    ''' refill sets it back to 0, so any selection from before a refill cannot be reused.
    ''' </summary>
    Dim wl_enqID As String
    ''' <summary>
    ''' Rights flags. They are passed to wf_CheckModuleRights and read afterwards to enable or
    ''' disable buttons. They stay False when the profile check is skipped or no context matches.
    ''' </summary>
    Dim bw_Add, bw_Modify, bw_Delete As Boolean
    ''' <summary>
    ''' Module chosen from CallingFrm by btnSearch_Click and btnShowAll_Click. Only "My", "Team" and
    ''' "Organization" map to a module, so any other context keeps the value from the previous
    ''' click.
    ''' </summary>
    Dim wl_ModID As Long
    ''' <summary>
    ''' Mouse position inside the search panel at the moment the left button went down. The drag
    ''' handler uses it as the anchor point.
    ''' </summary>
    Dim ll_mloc As Point
    Dim ls_callingfrm As String
    ''' <summary>
    ''' Employee filter for the listing. In the Organization context -1 means all employees, and in
    ''' the Team and Organization contexts 0 means every employee of the chosen team.
    ''' </summary>
    Dim wl_Title_empID As Long
    Dim ws_Title_empName As String
    ''' <summary>
    ''' Team filter. -1 means no team restriction. wp_Set_Team_by_EmployeeID sets it to 0 when the
    ''' employee belongs to no team.
    ''' </summary>
    Dim wl_Title_TeamID As Long
    Dim ws_Title_TeamName As String
    ''' <summary>
    ''' Carried between the title dialogs and this form. It is passed in to the "My" dialog and read
    ''' back from the Coordinator and Organization dialogs.
    ''' </summary>
    Dim wb_Title_Employee_ShowNoTeam As Boolean

    ''' <summary>
    ''' Context key compared against the literals "My", "Team", "Coordinator" and "Organization"
    ''' across the form. Any other value matches no Select Case branch, so no filter, title or
    ''' rights check is applied.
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
    ''' Sets grid columns by position, not by name. It relies on the column order of the SELECT in
    ''' wp_Fill: 0 enqID, 1 date, 2 time, 3 name, 4 contact, 5 amount, 6 team, 7 employee, 8 to 11
    ''' address, telephone, email and customer type. Reordering that SELECT shifts every header. A
    ''' result with fewer than twelve columns throws, and the Catch reports it.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Try
            grdOpenEnquiry.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)

            With grdOpenEnquiry
                .Columns.Item(0).HeaderText = "Lead No"
                .Columns.Item(0).Width = 100
                .Columns.Item(0).ReadOnly = True
                .Columns.Item(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(1).HeaderText = "Date"
                .Columns.Item(1).Width = 120
                .Columns.Item(1).ReadOnly = True
                .Columns.Item(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(2).Visible = False

                .Columns.Item(3).HeaderText = "Name"
                .Columns.Item(3).Width = 280
                .Columns.Item(3).ReadOnly = True
                .Columns.Item(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(4).HeaderText = "Contact Person"
                .Columns.Item(4).Width = 280
                .Columns.Item(4).ReadOnly = True
                .Columns.Item(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(5).HeaderText = "Amount"
                .Columns.Item(5).Width = 150
                .Columns.Item(5).ReadOnly = True
                .Columns.Item(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


                ' Only edition 5 joins Team. The other editions select '' AS Team so that index 6
                ' still exists and can be hidden, which keeps the employee column at index 7.
                If lg_Edition = 5 Then
                    .Columns.Item(6).HeaderText = "Team"
                    .Columns.Item(6).Width = 150
                    .Columns.Item(6).ReadOnly = True
                    .Columns.Item(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                Else
                    .Columns.Item(6).HeaderText = "Team"
                    .Columns.Item(6).Visible = False
                End If

                .Columns.Item(7).HeaderText = "Assigned To"
                .Columns.Item(7).Width = 200
                .Columns.Item(7).ReadOnly = True
                .Columns.Item(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' Address, telephone, email and customer type are fetched but hidden.
                .Columns.Item(8).Visible = False
                .Columns.Item(9).Visible = False
                .Columns.Item(10).Visible = False
                .Columns.Item(11).Visible = False

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
    End Sub
    ''' <summary>
    ''' Enables the lead-closing button from the module rights of the current context, each context
    ''' using its own module number. A profile ID of -1 skips the whole check, so the button keeps
    ''' its designer state. wp_Clear calls this again before each search, so the rights are re-read
    ''' then too.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            If Not gl_ProfileID = -1 Then
                Select Case CallingFrm
                    Case "My"
                        wf_CheckModuleRights(39, bw_Add, bw_Modify, bw_Delete)
                    Case "Team"
                        wf_CheckModuleRights(46, bw_Add, bw_Modify, bw_Delete)
                    Case "Coordinator"
                        wf_CheckModuleRights(73, bw_Add, bw_Modify, bw_Delete)
                    Case "Organization"
                        wf_CheckModuleRights(11, bw_Add, bw_Modify, bw_Delete)
                End Select
                If bw_Add = False Then
                    btnUpdateEnquiry.Enabled = False
                ElseIf bw_Add = True Then
                    btnUpdateEnquiry.Enabled = True
                End If

                ' This second test changes nothing the first test did not already decide. Add True
                ' with Modify False stays enabled from the first test, and Add False with Modify
                ' True stays disabled, so the button follows bw_Add alone.
                If bw_Modify = False And bw_Add = False Then
                    btnUpdateEnquiry.Enabled = False
                ElseIf bw_Modify = True And bw_Add = True Then
                    btnUpdateEnquiry.Enabled = True
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Called on every grid cell click, even when the grid is empty, so that the update button
    ''' follows bw_Modify. Like the load check, it is skipped for profile -1.
    ''' </summary>
    Private Sub wp_CheckRightsOnGridClick()
        Try
            If Not gl_ProfileID = -1 Then
                If bw_Modify = True Then
                    btnUpadate.Enabled = True
                ElseIf bw_Modify = False Then
                    btnUpadate.Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ' **********************************************************
    '   wp_FillSearchData: Fills the grid with data
    '   ByVal values:      ls_SQL as the query to be filled in the grid
    ' **********************************************************
    Private Sub wp_FillSearchData(ByVal ls_SQL)

        Try
            Dim lo_Datatable As DataTable
            lo_Datatable = clsDataStore.Access.FillStatement(ls_SQL)
            grdOpenEnquiry.DataSource = lo_Datatable
            grdOpenEnquiry.ClearSelection()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Applies the shared background colour to the form and the toolstrip. SearchBox gets a
    ''' two-colour fill made of that colour and white for its collapsed header, expanded header and
    ''' content area.
    ''' </summary>
    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = BasCommon.gc_BackColor

            TlStrip.BackColor = BasCommon.gc_BackColor

            With SearchBox
                .HeaderCollapsedAppearance.BackColor = BasCommon.gc_BackColor
                .HeaderCollapsedAppearance.BackColor2 = Color.White

                .HeaderExpandedAppearance.BackColor = BasCommon.gc_BackColor
                .HeaderExpandedAppearance.BackColor2 = Color.White

                .ContentAreaAppearance.BackColor = BasCommon.gc_BackColor
                .ContentAreaAppearance.BackColor2 = Color.White

            End With


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub
    ''' <summary>
    ''' Builds the two-line toolstrip title from the context and the title fields, and picks the
    ''' matching icon. In edition 5 with the Team context, the employee test runs after the team
    ''' test, so a non-zero employee overrides the team-wide text. For example, TeamID 3 with empID
    ''' 0 gives "(All Employees)", while empID 7 gives the employee name with the team name.
    ''' </summary>
    Private Sub wp_SetIcon()
        Me.Cursor = Cursors.WaitCursor
        Try
            If lg_Edition = 5 Then
                Select Case CallingFrm
                    Case "My"
                        tsptitle.Text = "My Closure" & vbCrLf & ws_Title_empName & " (" & ws_Title_TeamName & ")"
                        tspIcon.Image = My.Resources.MyMenu2018
                        tspIcon.ToolTipText = "My"
                    Case "Team"
                        tspIcon.Image = My.Resources.Team2022
                        tspIcon.ToolTipText = "Team"

                        If Not wl_Title_TeamID = 0 Then
                            tsptitle.Text = "Team Closure" & vbCrLf & ws_Title_TeamName & " (All Employees)"
                        End If
                        If Not wl_Title_empID = 0 Then
                            tsptitle.Text = "Team Closure" & vbCrLf & ws_Title_empName & " (" & ws_Title_TeamName & ")"
                        End If
                    Case "Coordinator"
                        tspIcon.Image = My.Resources.Coordinator2022
                        tspIcon.ToolTipText = "Coordinator"
                        tsptitle.Text = "Coordinator Closure" & vbCrLf & ws_Title_empName & " (" & ws_Title_TeamName & ")"
                    Case "Organization"
                        tspIcon.Image = My.Resources.OrgMenu2018a
                        tspIcon.ToolTipText = "Organization"
                        ' -1/-1 shows ALL. A team of 0 or more with employee 0 shows the whole
                        ' team, and both 0 or more show the employee with the team. Team -1 with a
                        ' real employee matches no branch and leaves the previous title text.
                        If wl_Title_TeamID = -1 And wl_Title_empID = -1 Then
                            tsptitle.Text = "Organization Closure" & vbCrLf & " - ALL - "
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID = 0 Then
                            tsptitle.Text = "Organization Closure" & vbCrLf & ws_Title_TeamName & " (All Employees)"
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID >= 0 Then
                            tsptitle.Text = "Organization Closure" & vbCrLf & ws_Title_empName & " (" & ws_Title_TeamName & ")"
                        End If
                End Select
            Else
                ' Outside edition 5, only the "My" context gets the personal icon. The title text
                ' depends only on whether the employee filter is -1.
                If CallingFrm = "My" Then
                    tspIcon.Image = My.Resources.MyMenu2018
                    tspIcon.ToolTipText = "My"
                Else
                    tspIcon.Image = My.Resources.OrgMenu2018a
                    tspIcon.ToolTipText = "Organization"
                End If
                If wl_Title_empID = -1 Then
                    tsptitle.Text = "Organization Closure" & vbCrLf & " - ALL - "
                Else
                    tsptitle.Text = "My Closure" & vbCrLf & ws_Title_empName

                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Rearranges the floating search panel for editions 1 to 3 by hiding unused inputs and moving
    ''' the remaining ones. Editions 4 and 5 keep the designer layout.
    ''' </summary>
    Private Sub wp_SetControlEdition()
        Try
            Select Case lg_Edition
                Case 1
                    lblEnquiryNo.Visible = False
                    txtSEnqNo.Visible = False
                    lblSearchCombo.Visible = False
                    cboSearchCombo.Visible = False
                    cboSearchValue.Visible = False
                    lblSearchText.Visible = False
                    cboSearchText.Visible = False
                    txtSearchValue.Visible = False

                    lblCustomerName.Location = New Point(20, 11)
                    txtSCustomer.Location = New Point(88, 8)
                    txtSCustomer.Size = New Drawing.Size(192, 23)

                    btnSearchEC.Location = New Point(205, 46)
                    btnSearchAllEC.Location = New Point(19, 46)
                    btnSearchClose.Location = New Point(298, 5)

                    uegbEC.Width = 350

                    ' The height is assigned between expanding and collapsing the box, so the
                    ' expanded state receives it and the box then returns to collapsed.
                    uegbEC.Expanded = True
                    uegbEC.Height = 115
                    uegbEC.Expanded = False
                Case 2
                    lblEnquiryNo.Visible = False
                    txtSEnqNo.Visible = False
                    lblSearchText.Location = New Point(17, 45)
                    cboSearchText.Location = New Point(99, 41)
                    txtSearchValue.Location = New Point(240, 41)
                    lblSearchCombo.Location = New Point(17, 75)
                    cboSearchCombo.Location = New Point(99, 70)
                    cboSearchValue.Location = New Point(240, 70)
                    lblCustomerName.Location = New Point(17, 15)
                    txtSCustomer.Location = New Point(99, 13)
                    btnSearchEC.Location = New Point(328, 110)
                    btnSearchAllEC.Location = New Point(20, 110)
                    uegbEC.Expanded = True
                    uegbEC.Height = 180
                    uegbEC.Expanded = False
                    btnSearchClose.Location = New Point(410, 4)

                Case 3
                    lblEnquiryNo.Visible = False
                    txtSEnqNo.Visible = False
                    lblSearchText.Location = New Point(17, 45)
                    cboSearchText.Location = New Point(99, 41)
                    txtSearchValue.Location = New Point(240, 41)
                    lblSearchCombo.Location = New Point(17, 75)
                    cboSearchCombo.Location = New Point(99, 70)
                    cboSearchValue.Location = New Point(240, 70)
                    lblCustomerName.Location = New Point(17, 15)
                    txtSCustomer.Location = New Point(99, 13)
                    btnSearchEC.Location = New Point(326, 110)
                    btnSearchAllEC.Location = New Point(22, 110)
                    btnSearchClose.Location = New Point(410, 4)
                    uegbEC.Expanded = True
                    uegbEC.Height = 180
                    uegbEC.Expanded = False
                Case 4

                Case 5

            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
    End Sub

#Region "ITransaction"


    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

    End Function

    Private Sub wp_Add() Implements ITransaction.wp_Add

    End Sub

    ''' <summary>
    ''' Does not clear any input. It only re-runs the rights check, which both search buttons
    ''' trigger before they query.
    ''' </summary>
    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        Try
            wp_CheckRightsOnLoad()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit

    End Sub

    ''' <summary>
    ''' Reloads the grid with the open leads of the current context. Edition 5 joins Team for its
    ''' name, and other editions put an empty Team column in its place so that column positions
    ''' match wp_AddTableStyles. The nested parentheses around the joins are the form Access SQL
    ''' expects when several JOINs are chained. FormatTimeField supplies the third selected column.
    ''' </summary>
    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Dim ls_sql As String = ""
        Try
            If lg_Edition = 5 Then
                ls_sql = "SELECT Enquiry.enqID, Enquiry.enqDate," & _
                FormatTimeField("Enquiry.enqTime", TimeFormat.hhmm, ":") & ", Enquiry.enqName, " & _
                " Enquiry.enqContactPerson,Enquiry.enqAmount, Team.tName, Employee.empName, Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqEmail, usrChild.usrcName " & _
                " FROM ((Enquiry " & _
                " LEFT JOIN usrChild ON Enquiry.enqCustType_usrcID = usrChild.usrcID)" & _
                " LEFT JOIN Employee ON Employee.empID = Enquiry.empID) " & _
                " LEFT JOIN Team ON Team.tID=Enquiry.tID" & _
                " WHERE Enquiry.enqStatus_syscID = 0 "

            Else

                ls_sql = "SELECT Enquiry.enqID, Enquiry.enqDate," & _
                FormatTimeField("Enquiry.enqTime", TimeFormat.hhmm, ":") & ", Enquiry.enqName, " & _
                " Enquiry.enqContactPerson,Enquiry.enqAmount, '' AS Team, Employee.empName, Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqEmail, usrChild.usrcName " & _
                " FROM (Enquiry " & _
                " LEFT JOIN usrChild ON Enquiry.enqCustType_usrcID = usrChild.usrcID)" & _
                " LEFT JOIN Employee ON Employee.empID = Enquiry.empID " & _
                " WHERE Enquiry.enqStatus_syscID = 0 "

            End If
            ' Context filters from the title fields. Example: the Team context with TeamID 4 and
            ' empID 0 appends " AND Enquiry.tID =4", and with empID 9 it also appends " AND
            ' Enquiry.empID=9". "My" seeds TeamID to -1, so no team filter applies until the title
            ' dialog picks a team.
            If lg_Edition = 5 Then
                Select Case CallingFrm
                    Case "My"
                        ls_sql = ls_sql & " AND Enquiry.empID =" & wl_Title_empID
                        If Not wl_Title_TeamID = -1 Then
                            ls_sql = ls_sql & " AND Enquiry.tID =" & wl_Title_TeamID
                        End If
                    Case "Coordinator"
                        ls_sql = ls_sql & " AND Enquiry.empID =" & wl_Title_empID
                        If Not wl_Title_TeamID = -1 Then
                            ls_sql = ls_sql & " AND Enquiry.tID =" & wl_Title_TeamID & " "
                        End If
                    Case "Team"
                        If wl_Title_empID = 0 Then
                            ls_sql = ls_sql & " AND Enquiry.tID =" & wl_Title_TeamID
                        Else
                            ls_sql = ls_sql & " AND Enquiry.tID =" & wl_Title_TeamID
                            ls_sql = ls_sql & " AND Enquiry.empID=" & wl_Title_empID
                        End If
                    Case "Organization"
                        ' -1/-1 means the whole organization, so no condition is added.
                        If wl_Title_empID = -1 And wl_Title_TeamID = -1 Then
                            ls_sql = ls_sql
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID = 0 Then
                            ls_sql = ls_sql & " AND Enquiry.tID =" & wl_Title_TeamID
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID >= 0 Then
                            ls_sql = ls_sql & " AND Enquiry.tID =" & wl_Title_TeamID
                            ls_sql = ls_sql & " AND Enquiry.empID=" & wl_Title_empID

                        End If

                End Select
            Else
                ' Outside edition 5 only the employee can be filtered, and -1 means all employees.
                If Not (wl_Title_empID = -1) Then
                    ls_sql = ls_sql & " AND Enquiry.empID=" & wl_Title_empID & " "
                End If
            End If
            ' Appended in every case. It drops leads with no employee ID above 0 and lists the
            ' highest lead number first.
            ls_sql = ls_sql & " AND Enquiry.empID > 0 ORDER BY Enquiry.EnqId DESC"

            grdOpenEnquiry.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            grdOpenEnquiry.ClearSelection()
            ' Column styles are applied again after every rebind.
            wp_AddTableStyles()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            ls_sql = Nothing
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve

    End Sub

#End Region

    ''' <summary>
    ''' Sets the form caption through gp_SetFormTitle, using a label chosen from the context. An
    ''' unmatched context passes an empty label.
    ''' </summary>
    Private Sub frmEnquiryStatus_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        Me.Cursor = Cursors.WaitCursor
        Dim str As String = ""
        Try
            Select Case CallingFrm
                Case "My"
                    str = "My Closure"
                Case "Coordinator"
                    str = "Coordinator Closure"
                Case "Team"
                    str = "Team Closure"
                Case "Organization"
                    str = "Organization Closure"
            End Select
            BasCommon.gp_SetFormTitle(Me, str)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub frmEnquiryStatus_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' MsgBox returns 6 for Yes, so only a Yes answer closes the form.
            If e.KeyValue = Keys.Escape Then
                Dim ln_Ans As Long
                ln_Ans = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker")
                If ln_Ans = 6 Then
                    wp_Close()
                End If
            End If


            ' Shortcuts act only when their button is enabled and visible, so Ctrl+L obeys the
            ' same rights as the close-lead button. KeyData is compared with the full combination,
            ' so an extra Shift or Alt does not match.
            If e.Control = True Then
                Select Case e.KeyData
                    Case Keys.Control Or Keys.L
                        If btnUpdateEnquiry.Enabled = True And btnUpdateEnquiry.Visible = True Then
                            wp_CloseLead()
                        End If

                    Case Keys.Control Or Keys.F
                        If Me.btnShowSearch.Enabled = True And Me.btnShowSearch.Visible = True Then
                            wp_ShowSearch()
                        End If
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
    End Sub
    ''' <summary>
    ''' The order of steps matters. The title fields must be seeded before wp_SetIcon draws them and
    ''' before wp_Fill filters on them, and rights are checked before the grid loads. The panel is
    ''' brought to the front so the floating search box draws above the grid.
    ''' </summary>
    Private Sub frmEnquiryStatus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Icon = My.Resources.ST_Bg_Icon
            Me.WindowState = FormWindowState.Maximized
            Me.Text = ""
            Me.uegbEC.BringToFront()
            wp_set_Title_onLoad()
            wp_SetIcon()
            wp_CheckRightsOnLoad()
            wp_FillSearch_Combo()
            wp_FillSearch_Text()
            ' wp_Fill already applies the column styles. The extra call repeats the same settings
            ' on the bound grid.
            Call wp_Fill()
            Call wp_AddTableStyles()

            Call wp_SetControlEdition()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub
    Private Sub grdOpenEnquiry_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdOpenEnquiry.CellClick
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_CheckRightsOnGridClick()
            ' With no rows there is no current row to read, so the selection stays as it was.
            If grdOpenEnquiry.RowCount = 0 Then Exit Try
            ' The cell value is converted to an integer and then stored as text in wl_enqID.
            wl_enqID = CInt(grdOpenEnquiry.Item(0, grdOpenEnquiry.CurrentRow.Index).Value)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub btnUpadate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpadate.Click
        Try
            ' Requires that a grid click has set wl_enqID since the last refill, because every
            ' refill resets it to 0.
            If IsNothing(wl_enqID) Or wl_enqID = 0 Then
                MsgBox("Please select an Lead", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub

            End If
            With New frmUpdateEnquiry()
                ' The ID passed to the dialog is read again from the current row, not taken from
                ' wl_enqID.
                .StaticID = CInt(grdOpenEnquiry.Item(0, grdOpenEnquiry.CurrentRow.Index).Value)
                .ShowDialog()
            End With
            ' The dialog is modal, so the refill runs only after it closes and then reflects any
            ' change it saved.
            wp_Fill()
            wl_enqID = 0

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
    End Sub
    ''' <summary>
    ''' Clears the shared ObjectForm references to this form, both the general one and the one for
    ''' the current context, so they do not point at a closed window.
    ''' </summary>
    Private Sub frmEnquiryStatus_closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            wl_enqID = Nothing
            ObjectForm.ObjFrmEnquiryStatus = Nothing

            Select Case CallingFrm
                Case "My"
                    ObjectForm.ObjFrmEnquiryStatus_My = Nothing
                Case "Team"
                    ObjectForm.ObjFrmEnquiryStatus_Team = Nothing
                Case "Coordinator"
                    ObjectForm.ObjFrmEnquiryStatus_Coordinator = Nothing
                Case "Organization"
                    ObjectForm.ObjFrmEnquiryStatus_Org = Nothing
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
    End Sub

    ''' <summary>
    ''' Searches the open leads by lead number and name, scoped by module. "My" uses the logged-in
    ''' employee gl_EmpID, not the title fields. These queries select fewer columns, in a different
    ''' order, than wp_Fill, and the styles applied earlier are not re-run here.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim ls_Sql As String = ""
        Dim lsb_Builder As New ClsConditionBuilder()
        Try
            Me.Cursor = Cursors.WaitCursor
            Select Case CallingFrm
                Case "My"
                    wl_ModID = PR_Modules.MY_CLOSURE
                Case "Team"
                    wl_ModID = PR_Modules.TEAM_CLOSURE
                Case "Organization"
                    wl_ModID = PR_Modules.ORG_CLOSURE
            End Select
            Select Case wl_ModID
                Case PR_Modules.MY_CLOSURE
                    ls_Sql = "SELECT Enquiry.enqID, Enquiry.enqDate," & _
                      FormatTimeField("Enquiry.enqTime", TimeFormat.hhmm, ":") & ",Enquiry.enqName, " & _
                      " Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqEmail, usrChild.usrcName " & _
                      " FROM (Enquiry " & _
                      " LEFT JOIN usrChild ON Enquiry.enqCustType_usrcID = usrChild.usrcID)" & _
                      " LEFT JOIN Employee ON Employee.empID = Enquiry.empID " & _
                      " WHERE Enquiry.enqStatus_syscID = 0 AND Enquiry.Empid=" & gl_EmpID
                Case PR_Modules.ORG_CLOSURE
                    ls_Sql = "SELECT Enquiry.enqID, Enquiry.enqDate," & _
                      FormatTimeField("Enquiry.enqTime", TimeFormat.hhmm, ":") & ",Enquiry.enqName," & _
                      "Employee.empName, " & _
                      " Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqEmail, usrChild.usrcName " & _
                      " FROM (Enquiry " & _
                      " LEFT JOIN usrChild ON Enquiry.enqCustType_usrcID = usrChild.usrcID)" & _
                      " LEFT JOIN Employee ON Employee.empID = Enquiry.empID " & _
                      " WHERE Enquiry.enqStatus_syscID = 0 "
                ' The first half selects leads of employees who belong to teams whose Team.empID
                ' is the current user, and the second half selects the user's own leads. UNION ALL
                ' keeps a row that satisfies both halves twice.
                Case PR_Modules.TEAM_CLOSURE
                    ls_Sql = "SELECT Enquiry.enqID, Enquiry.enqDate," & _
                     FormatTimeField("Enquiry.enqTime", TimeFormat.hhmm, ":") & ", Enquiry.enqName, " & _
                     " Employee.empName,Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqEmail, usrChild.usrcName " & _
                     " FROM (((Enquiry " & _
                     " LEFT JOIN usrChild ON Enquiry.enqCustType_usrcID = usrChild.usrcID)" & _
                     " LEFT JOIN Employee ON Employee.empID = Enquiry.empID)" & _
                     " LEFT JOIN TeamEmployee ON Enquiry.empID = TeamEmployee.empID) " & _
                     " LEFT JOIN Team ON Team.tID = TeamEmployee.tID" & _
                     " WHERE Enquiry.enqStatus_syscID = 0 AND Team.empID = " & gl_EmpID & _
                     " UNION ALL " & _
                     " SELECT Enquiry.enqID, Enquiry.enqDate," & _
                     FormatTimeField("Enquiry.enqTime", TimeFormat.hhmm, ":") & ", Enquiry.enqName, " & _
                     " Employee.empName,Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqEmail, usrChild.usrcName " & _
                     " FROM (Enquiry " & _
                     " LEFT JOIN usrChild ON Enquiry.enqCustType_usrcID = usrChild.usrcID)" & _
                     " LEFT JOIN Employee ON Employee.empID = Enquiry.empID" & _
                     " WHERE Enquiry.enqStatus_syscID = 0 AND Enquiry.empID = " & gl_EmpID & ""
            End Select

            lsb_Builder.BaseQuery = ls_Sql

            ' A lead number is used only when it is non-blank and numeric. Non-numeric input is
            ' ignored and its error icon is cleared, so the search runs without that condition.
            If Not Trim(txtSEnquiryNo.Text.Replace("'", "''")) = "" And IsNumeric(txtSEnquiryNo.Text) Then
                If BasCommon.HasSpecialChr(txtSEnquiryNo.Text) Then
                    errProvider.SetError(txtSEnquiryNo, "A search string cannot contain any of the following characters:" & vbCrLf & "',*,[,]")
                    ' Exit Sub inside Try still runs Finally, which restores the cursor. The grid
                    ' keeps its previous rows.
                    Exit Sub
                Else
                    errProvider.SetError(txtSEnquiryNo, "")
                End If
                ' Single quotes are doubled before the value reaches the condition builder.
                lsb_Builder.Add("enqid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, txtSEnquiryNo.Text.Replace("'", "''"), Nothing, True)
            Else
                errProvider.SetError(txtSEnquiryNo, "")
            End If

            If Not txtSName.Text = "" Then
                If BasCommon.HasSpecialChr(txtSName.Text) Then
                    errProvider.SetError(txtSName, "A search string cannot contain any of the following characters:" & vbCrLf & "',*,[,]")
                    Exit Sub
                Else
                    errProvider.SetError(txtSName, "")
                End If
                lsb_Builder.Add("enqname", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSName.Text.Replace("'", "''"), Nothing, True)
            Else
                errProvider.SetError(txtSName, "")
            End If
            ' The builder combines the base query with the added conditions, and the sort is
            ' appended after them.
            wp_FillSearchData(lsb_Builder.GetQuery & " ORDER BY Enquiry.enqID desc")

            wl_enqID = 0

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            ls_Sql = Nothing
            lsb_Builder = Nothing
            Me.Cursor = Cursors.Arrow
        End Try


    End Sub

    ''' <summary>
    ''' Lists every open lead of the module with no search condition. "Team" selects leads whose
    ''' employee belongs to a team with Team.empID equal to the user. Each query carries its own
    ''' ORDER BY, and this path does not re-run wp_AddTableStyles.
    ''' </summary>
    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        Dim ls_Sql As String = ""
        Try
            Me.Cursor = Cursors.WaitCursor
            Select Case CallingFrm
                Case "My"
                    wl_ModID = PR_Modules.MY_CLOSURE
                Case "Team"
                    wl_ModID = PR_Modules.TEAM_CLOSURE
                Case "Organization"
                    wl_ModID = PR_Modules.ORG_CLOSURE
            End Select
            Select Case wl_ModID
                Case PR_Modules.MY_CLOSURE
                    ls_Sql = "SELECT Enquiry.enqID, Enquiry.enqDate," & _
                     FormatTimeField("Enquiry.enqTime", TimeFormat.hhmm, ":") & ", Enquiry.enqName, " & _
                     " Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqEmail, usrChild.usrcName " & _
                     " FROM (Enquiry " & _
                     " LEFT JOIN usrChild ON Enquiry.enqCustType_usrcID = usrChild.usrcID)" & _
                     " LEFT JOIN Employee ON Employee.empID = Enquiry.empID " & _
                     " WHERE Enquiry.enqStatus_syscID = 0 AND Enquiry.Empid = " & gl_EmpID & _
                     " ORDER BY Enquiry.enqID DESC"
                Case PR_Modules.ORG_CLOSURE
                    ls_Sql = "SELECT Enquiry.enqID, Enquiry.enqDate," & _
                     FormatTimeField("Enquiry.enqTime", TimeFormat.hhmm, ":") & ", Enquiry.enqName, " & _
                     " Employee.empName,Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqEmail, usrChild.usrcName " & _
                     " FROM (Enquiry " & _
                     " LEFT JOIN usrChild ON Enquiry.enqCustType_usrcID = usrChild.usrcID)" & _
                     " LEFT JOIN Employee ON Employee.empID = Enquiry.empID " & _
                     " WHERE Enquiry.enqStatus_syscID = 0 " & _
                     " ORDER BY Enquiry.enqID DESC"
                Case PR_Modules.TEAM_CLOSURE
                    ls_Sql = "SELECT Enquiry.enqID, Enquiry.enqDate," & _
                     FormatTimeField("Enquiry.enqTime", TimeFormat.hhmm, ":") & ", Enquiry.enqName, " & _
                     " Employee.empName,Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqEmail, usrChild.usrcName " & _
                     " FROM (((Enquiry " & _
                     " LEFT JOIN usrChild ON Enquiry.enqCustType_usrcID = usrChild.usrcID)" & _
                     " LEFT JOIN Employee ON Employee.empID = Enquiry.empID) " & _
                     " LEFT JOIN TeamEmployee ON Enquiry.empID = TeamEmployee.empID) " & _
                     " LEFT JOIN Team ON Team.tID = TeamEmployee.tID" & _
                     " WHERE Enquiry.enqStatus_syscID = 0 AND Team.empID = " & gl_EmpID & _
                     " ORDER BY Enquiry.enqID DESC"
            End Select


            grdOpenEnquiry.DataSource = clsDataStore.Access.FillStatement(ls_Sql)
            grdOpenEnquiry.ClearSelection()
            wl_enqID = 0

            Me.Cursor = Cursors.Arrow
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
    ''' Shared by the Close button and the Escape confirmation. Closing fires the Closing handler,
    ''' which releases the shared references.
    ''' </summary>
    Private Sub wp_Close()
        Try
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub btnUpdateEnquiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateEnquiry.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_CloseLead()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Closes the current grid row's lead through frmUpdateEnquiry. The ID is read from the current
    ''' row each time, so Ctrl+L works without an earlier cell click. Every query in this form
    ''' selects enqID and enqDate as its first two columns, which the ID and date reads depend on.
    ''' The caption reads the enqName column by name.
    ''' </summary>
    Private Sub wp_CloseLead()
        Me.Cursor = Cursors.WaitCursor
        Try

            ' An empty grid forces 0, so the check below reports that no lead is selected.
            If grdOpenEnquiry.RowCount = 0 Then
                wl_enqID = 0
            Else
                wl_enqID = CInt(grdOpenEnquiry.Item(0, grdOpenEnquiry.CurrentRow.Index).Value)

            End If
            If IsNothing(wl_enqID) Or wl_enqID = 0 Then
                MsgBox(" Please select an Lead", MsgBoxStyle.Exclamation, "QuotationTracker")
                ' The error icon on the grid stays until a successful close clears it.
                errProvider.SetError(grdOpenEnquiry, "Please select an Lead")
                Exit Try
            End If
            With New frmUpdateEnquiry()
                .StaticID = CInt(grdOpenEnquiry.Item(0, grdOpenEnquiry.CurrentRow.Index).Value)
                .pLeadDate = CDate(grdOpenEnquiry.Item(1, grdOpenEnquiry.CurrentRow.Index).Value)
                .Text = "Close Lead : " & grdOpenEnquiry("enqName", grdOpenEnquiry.CurrentRow.Index).Value
                .ShowDialog()
            End With
            ' Refills with the context listing, which replaces any search results shown before the
            ' dialog opened.
            wp_Fill()
            wl_enqID = 0
            errProvider.SetError(grdOpenEnquiry, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Resets the selection, re-reads rights through wp_Clear and then runs the filtered search.
    ''' </summary>
    Private Sub btnSearchEC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchEC.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            wl_enqID = 0
            wp_Clear()
            wp_Search()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Lists open leads for the current context, narrowed by the panel inputs unless showAll is
    ''' True, in which case only the context filters apply. Any invalid input sets an error icon and
    ''' returns early without touching the grid, and Finally still restores the cursor. In the
    ''' edition-5 SELECT the team name sits at index 3, ahead of enqName, which differs from
    ''' wp_Fill.
    ''' </summary>
    Private Sub wp_Search(Optional ByVal showAll As Boolean = False)
        Dim ls_Sql As String = ""
        Dim lsb_Builder As New ClsConditionBuilder()
        Dim ls_str As String = ""
        Try
            Me.Cursor = Cursors.WaitCursor

            ' With showAll False, a non-empty, non-numeric lead number stops the search before any
            ' query is built.
            If Not showAll And Not (txtSEnqNo.Text = "") And Not (IsNumeric(txtSEnqNo.Text)) Then
                errProvider.SetError(txtSEnqNo, "Please enter Numeric value")
                Exit Sub
            End If
            errProvider.SetError(txtSEnqNo, "")

            If lg_Edition = 5 Then
                ls_str = "SELECT Enquiry.enqID, Enquiry.enqDate," & _
                FormatTimeField("Enquiry.enqTime", TimeFormat.hhmm, ":") & ", Team.tNAme, Enquiry.enqName," & _
                "Enquiry.enqContactPerson, Enquiry.enqAmount,Employee.empName, " & _
                " Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqEmail, usrChild.usrcName " & _
                " FROM ((Enquiry " & _
                " LEFT JOIN usrChild ON Enquiry.enqCustType_usrcID = usrChild.usrcID)" & _
                " LEFT JOIN Employee ON Employee.empID = Enquiry.empID) " & _
                " LEFT JOIN Team ON Team.tID=Enquiry.tID" & _
                " WHERE Enquiry.enqStatus_syscID = 0 "

            Else
                ls_str = "SELECT Enquiry.enqID, Enquiry.enqDate," & _
                FormatTimeField("Enquiry.enqTime", TimeFormat.hhmm, ":") & ", '' AS Team, Enquiry.enqName," & _
                "Enquiry.enqContactPerson, Enquiry.enqAmount,Employee.empName, " & _
                " Enquiry.enqAddress, Enquiry.enqTelephone, Enquiry.enqEmail, usrChild.usrcName " & _
                " FROM (Enquiry " & _
                " LEFT JOIN usrChild ON Enquiry.enqCustType_usrcID = usrChild.usrcID)" & _
                " LEFT JOIN Employee ON Employee.empID = Enquiry.empID " & _
                " WHERE Enquiry.enqStatus_syscID = 0 "
            End If

            ' Edition-5 context filters repeat the rules in wp_Fill, so the two methods must be
            ' changed together.
            If lg_Edition = 5 Then
                Select Case CallingFrm
                    Case "My"
                        ls_str = ls_str & " AND Enquiry.empID =" & wl_Title_empID
                        If Not wl_Title_TeamID = -1 Then
                            ls_str = ls_str & " AND Enquiry.tID =" & wl_Title_TeamID
                        End If
                    Case "Coordinator"
                        ls_str = ls_str & " AND Enquiry.empID =" & wl_Title_empID
                        If Not wl_Title_TeamID = -1 Then
                            ls_str = ls_str & " AND Enquiry.tID =" & wl_Title_TeamID & " "
                        End If
                    Case "Team"
                        If wl_Title_empID = 0 Then
                            ls_str = ls_str & " AND Enquiry.tID =" & wl_Title_TeamID
                        Else
                            ls_str = ls_str & " AND Enquiry.tID =" & wl_Title_TeamID
                            ls_str = ls_str & " AND Enquiry.empID=" & wl_Title_empID
                        End If
                    Case "Organization"
                        If wl_Title_empID = -1 And wl_Title_TeamID = -1 Then
                            ls_str = ls_str
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID = 0 Then
                            ls_str = ls_str & " AND Enquiry.tID =" & wl_Title_TeamID
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID >= 0 Then
                            ls_str = ls_str & " AND Enquiry.tID =" & wl_Title_TeamID
                            ls_str = ls_str & " AND Enquiry.empID=" & wl_Title_empID
                        End If

                End Select
            Else
                ' Outside edition 5, "My" filters on the logged-in employee, and "Organization"
                ' filters only when a real employee (ID above 0) is chosen. -1 shows all.
                Select Case CallingFrm

                    Case "My"
                        ls_str = ls_str & " and Enquiry.Empid = " & gl_EmpID
                    Case "Organization"
                        If wl_Title_empID > 0 Then
                            ls_str = ls_str & " and Enquiry.Empid = " & wl_Title_empID
                        End If
                End Select
            End If
            ' Applied in every context, as in wp_Fill, to drop leads with no employee ID above 0.
            ls_str = ls_str & " AND Enquiry.empID > 0 "

            lsb_Builder.BaseQuery = ls_str
            If Not showAll Then
                If Not Trim(txtSEnqNo.Text.Replace("'", "''")) = "" Then
                    If BasCommon.HasSpecialChr(txtSEnqNo.Text) Then
                        errProvider.SetError(txtSEnqNo, "A search string cannot contain any of the following characters:" & vbCrLf & "',*,[,]")
                        Exit Sub
                    Else
                        errProvider.SetError(txtSEnqNo, "")
                    End If
                    lsb_Builder.Add("enqid", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, txtSEnqNo.Text.Replace("'", "''"), Nothing, True)
                Else
                    errProvider.SetError(txtSEnqNo, "")
                End If

                If Not (txtSCustomer.Text = "") Then
                    If BasCommon.HasSpecialChr(txtSCustomer.Text) Then
                        errProvider.SetError(txtSCustomer, "A search string cannot contain any of the following characters:" & vbCrLf & "',*,[,]")
                        Exit Sub
                    Else
                        errProvider.SetError(txtSCustomer, "")
                    End If
                    lsb_Builder.Add("enqname", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSCustomer.Text.Replace("'", "''"), Nothing, True)
                Else
                    errProvider.SetError(txtSCustomer, "")
                End If


                If Not (txtSearchValue.Text = "") Then
                    If BasCommon.HasSpecialChr(txtSearchValue.Text) Then
                        errProvider.SetError(txtSearchValue, "A search string cannot contain any of the following characters:" & vbCrLf & "',*,[,]")
                        Exit Sub
                    Else
                        errProvider.SetError(txtSearchValue, "")
                    End If
                    ' The chosen entry's ID selects the column for a contains-match. ID 0,
                    ' "(none)", matches no case, so any typed text adds no condition.
                    Select Case cboSearchText.SelectedValue
                        Case 1
                            lsb_Builder.Add("Enquiry.enqContactPerson", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        Case 2
                            lsb_Builder.Add("Enquiry.enqAddress", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        Case 3
                            lsb_Builder.Add("Enquiry.enqTelephone", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        Case 4
                            lsb_Builder.Add("Enquiry.enqMoblie", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        Case 5
                            lsb_Builder.Add("Enquiry.enqEmail", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        Case 6
                            lsb_Builder.Add("Enquiry.enqWebsite", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        Case 7
                            lsb_Builder.Add("Enquiry.enqRefferredBy", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                        Case 8
                            lsb_Builder.Add("Enquiry.enqRemarks", ClsConditionBuilder.ComparisionOperator.Contains, ClsConditionBuilder.DataType.StringType, txtSearchValue.Text.Replace("'", "''"), Nothing, True)
                    End Select
                End If

                ' SelectedValue is Nothing while no value is chosen, which the combo fillers
                ' ensure by setting SelectedIndex to -1. The IDs here match wp_FillSearch_Combo
                ' and the lookup each entry loads.
                If Not IsNothing(cboSearchValue.SelectedValue) Then
                    Select Case cboSearchCombo.SelectedValue
                        Case 1
                            lsb_Builder.Add("Enquiry.cusID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                        Case 2
                            lsb_Builder.Add("Enquiry.enqCustType_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                        Case 3
                            lsb_Builder.Add("Enquiry.enqRegion_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                        Case 4
                            lsb_Builder.Add("Enquiry.enqType_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                        Case 5
                            lsb_Builder.Add("Enquiry.enqSource_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                        Case 6
                            lsb_Builder.Add("Enquiry.enqPriority_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                        Case 7
                            lsb_Builder.Add("Enquiry.enqStage_usrcID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)
                        Case 8
                            lsb_Builder.Add("Enquiry.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, cboSearchValue.SelectedValue, Nothing, True)

                    End Select
                End If
            End If

            ' The sort is added after the builder has appended its conditions to the base query.
            ls_Sql = lsb_Builder.GetQuery()
            wp_FillSearchData(ls_Sql & " ORDER BY Enquiry.enqID desc")

            wl_enqID = 0

            Me.Cursor = Cursors.Arrow
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            ls_Sql = Nothing
            ls_str = Nothing
            lsb_Builder = Nothing
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub
    ''' <summary>
    ''' Runs the context listing with no input filters, after resetting the selection and rights.
    ''' </summary>
    Private Sub btnSearchAllEC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchAllEC.Click
        Try
            wl_enqID = 0
            wp_Clear()
            wp_Search(True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub
    ''' <summary>
    ''' The toolbar renderer can only be assigned after InitializeComponent has created TlStrip.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.TlStrip.Renderer = New ClsToolbarRenderer
    End Sub

    Private Sub btnShowSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowSearch.Click
        Try
            wp_ShowSearch()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Toggles the floating search panel. When shown, it is expanded and placed 600 pixels left of
    ''' the toolstrip's right edge and 10 below its top, and focus goes to the customer box. When
    ''' hidden, focus returns to the grid.
    ''' </summary>
    Private Sub wp_ShowSearch()
        Try
            If uegbEC.Visible = False Then
                uegbEC.Visible = True
                uegbEC.Expanded = True
                uegbEC.Location = New System.Drawing.Point(TlStrip.Right - 600, TlStrip.Top + 10)
                txtSCustomer.Focus()
            Else
                uegbEC.Visible = False
                grdOpenEnquiry.Focus()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Records the grab point inside the panel at the start of a left-button drag.
    ''' </summary>
    Private Sub uegbEC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles uegbEC.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                ll_mloc = e.Location
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Moves the panel by the distance between the current mouse point and the grab point. Example:
    ''' grabbed at (30,10) with the mouse now at (45,12), the panel shifts by (15,2), which keeps
    ''' the grab point under the cursor.
    ''' </summary>
    Private Sub uegbEC_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles uegbEC.MouseMove
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                uegbEC.Location += e.Location - ll_mloc
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' ID 0, "(none)", disables the value combo and clears its selection, so wp_Search adds no
    ''' lookup condition. Any other ID loads that lookup's list into cboSearchValue. The IDs must
    ''' match the cases in wp_Search.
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
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' ID 0 disables and clears the text box. Clearing it also stops wp_Search from validating text
    ''' that no field would use.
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

    ''' <summary>
    ''' Builds the list of text fields for the contains-search. Columns.Add() without a type creates
    ''' string columns, so IDs are held as text such as "1", and the Case 1 tests elsewhere still
    ''' match through late-bound comparison. Sorting by label reorders the rows, but handlers key on
    ''' the ID, not the position.
    ''' </summary>
    Private Sub wp_FillSearch_Text()
        Me.Cursor = Cursors.WaitCursor
        Dim dt As New DataTable

        Try
            dt.Columns.Add().ColumnName = "ID"
            dt.Columns.Add().ColumnName = "SearchByText"
            Dim r As DataRow = dt.NewRow

            r("ID") = 0
            r("SearchByText") = "(none)"
            dt.Rows.Add(r)
            r = Nothing
            r = dt.NewRow()
            r("ID") = 1
            r("SearchByText") = "Contact Person"
            dt.Rows.Add(r)
            r = Nothing
            r = dt.NewRow()
            r("ID") = 2
            r("SearchByText") = "Address"
            dt.Rows.Add(r)
            r = Nothing
            r = dt.NewRow()
            r("ID") = 3
            r("SearchByText") = "Telephone"
            dt.Rows.Add(r)
            r = Nothing
            r = dt.NewRow()
            r("ID") = 4
            r("SearchByText") = "Mobile"
            dt.Rows.Add(r)
            r = Nothing
            r = dt.NewRow()
            r("ID") = 5
            r("SearchByText") = "Email"
            dt.Rows.Add(r)
            r = Nothing
            r = dt.NewRow()
            r("ID") = 6
            r("SearchByText") = "Website"
            dt.Rows.Add(r)
            r = Nothing
            r = dt.NewRow()
            r("ID") = 7
            r("SearchByText") = "Reffered By"
            dt.Rows.Add(r)
            r = Nothing
            r = dt.NewRow()
            r("ID") = 8
            r("SearchByText") = "Notes"
            dt.Rows.Add(r)
            r = Nothing

            dt.DefaultView.Sort = "SearchByText ASC"
            dt = dt.DefaultView.ToTable

            Select Case lg_Edition

                Case 2
                    ' Editions 2 and 3 pass the same three IDs to gp_RemoveRow_SearchCombo.
                    BasCommon.gp_RemoveRow_SearchCombo(dt, 4)
                    BasCommon.gp_RemoveRow_SearchCombo(dt, 6)
                    BasCommon.gp_RemoveRow_SearchCombo(dt, 7)
                Case 3
                    BasCommon.gp_RemoveRow_SearchCombo(dt, 4)
                    BasCommon.gp_RemoveRow_SearchCombo(dt, 6)
                    BasCommon.gp_RemoveRow_SearchCombo(dt, 7)
                Case Else

            End Select

            cboSearchText.DataSource = dt
            cboSearchText.ValueMember = "ID"
            cboSearchText.DisplayMember = "SearchByText"
            ' Nothing is preselected, so SelectedValue stays Nothing and no text field applies
            ' until the user picks one.
            cboSearchText.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Builds the list of lookup fields for the equality search, with the same string-ID and
    ''' sorting behaviour as wp_FillSearch_Text. Editions 1 and 6 and above keep every entry, and
    ''' the other editions pass their own sets of IDs to gp_RemoveRow_SearchCombo.
    ''' </summary>
    Private Sub wp_FillSearch_Combo()
        Me.Cursor = Cursors.WaitCursor
        Dim dt As New DataTable

        Try
            dt.Columns.Add().ColumnName = "ID"
            dt.Columns.Add().ColumnName = "SearchByCombo"
            Dim r As DataRow = dt.NewRow

            r("ID") = 0
            r("SearchByCombo") = "(none)"
            dt.Rows.Add(r)
            r = Nothing
            r = dt.NewRow()
            r("ID") = 1
            r("SearchByCombo") = "Customer"
            dt.Rows.Add(r)
            r = Nothing
            r = dt.NewRow()
            r("ID") = 2
            r("SearchByCombo") = "Customer Type"
            dt.Rows.Add(r)
            r = Nothing
            r = dt.NewRow()
            r("ID") = 3
            r("SearchByCombo") = "Region"
            dt.Rows.Add(r)
            r = Nothing
            r = dt.NewRow()
            r("ID") = 4
            r("SearchByCombo") = "Lead Type"
            dt.Rows.Add(r)
            r = Nothing
            r = dt.NewRow()
            r("ID") = 5
            r("SearchByCombo") = "Source"
            dt.Rows.Add(r)
            r = Nothing
            r = dt.NewRow()
            r("ID") = 6
            r("SearchByCombo") = "Priority"
            dt.Rows.Add(r)
            r = Nothing
            r = dt.NewRow()
            r("ID") = 7
            r("SearchByCombo") = "Stage"
            dt.Rows.Add(r)
            r = Nothing
            r = dt.NewRow()
            r("ID") = 8
            r("SearchByCombo") = "Assigned To"
            dt.Rows.Add(r)
            r = Nothing

            dt.DefaultView.Sort = "SearchByCombo ASC"
            dt = dt.DefaultView.ToTable

            Select Case lg_Edition
                Case 2
                    BasCommon.gp_RemoveRow_SearchCombo(dt, 1)
                    BasCommon.gp_RemoveRow_SearchCombo(dt, 2)
                    BasCommon.gp_RemoveRow_SearchCombo(dt, 3)
                    BasCommon.gp_RemoveRow_SearchCombo(dt, 4)
                    BasCommon.gp_RemoveRow_SearchCombo(dt, 6)
                    BasCommon.gp_RemoveRow_SearchCombo(dt, 7)
                    BasCommon.gp_RemoveRow_SearchCombo(dt, 8)

                Case 3
                    BasCommon.gp_RemoveRow_SearchCombo(dt, 2)
                    BasCommon.gp_RemoveRow_SearchCombo(dt, 3)
                    BasCommon.gp_RemoveRow_SearchCombo(dt, 4)
                    BasCommon.gp_RemoveRow_SearchCombo(dt, 6)
                    BasCommon.gp_RemoveRow_SearchCombo(dt, 7)
                    BasCommon.gp_RemoveRow_SearchCombo(dt, 8)
                Case 4
                    BasCommon.gp_RemoveRow_SearchCombo(dt, 4)
                    BasCommon.gp_RemoveRow_SearchCombo(dt, 8)

                Case 7
                    BasCommon.gp_RemoveRow_SearchCombo(dt, 4)
                    BasCommon.gp_RemoveRow_SearchCombo(dt, 8)

                Case 5
                    BasCommon.gp_RemoveRow_SearchCombo(dt, 8)
            End Select
            cboSearchCombo.DataSource = dt
            cboSearchCombo.ValueMember = "ID"
            cboSearchCombo.DisplayMember = "SearchByCombo"
            cboSearchCombo.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Loads active customers ordered by name into the value combo. cusID becomes the value that
    ''' wp_Search compares with Enquiry.cusID (lookup ID 1). BooleanValue(True) supplies the true
    ''' literal in the SQL text.
    ''' </summary>
    Private Sub wp_FillSearch_CustomerName()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_sql As String = "SELECT cusID,cusName FROM Customer WHERE cusIsActive=" & _
                               BooleanValue(True) & _
                                 " ORDER BY cusName"
            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            cboSearchValue.ValueMember = "cusID"
            cboSearchValue.DisplayMember = "cusName"
            cboSearchValue.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Loads one group of active usrChild entries, chosen by usrpID, ordered by name. The usrcID
    ''' value feeds the Enquiry.enqCustType_usrcID condition (lookup ID 2).
    ''' </summary>
    Private Sub wp_FillSearch_CustomerType()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_sql As String = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & 1 & _
                                 " AND usrcIsActive = " & BooleanValue(True) & _
                               "  ORDER BY usrcName"
            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.DisplayMember = "usrcName"
            cboSearchValue.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Same pattern for another usrpID group. The selected usrcID feeds the
    ''' Enquiry.enqRegion_usrcID condition (lookup ID 3).
    ''' </summary>
    Private Sub wp_FillSearch_Region()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_sql As String = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & 8 & _
                                 " AND usrcIsActive = " & BooleanValue(True) & _
                               "  ORDER BY usrcName"
            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.DisplayMember = "usrcName"
            cboSearchValue.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Same pattern. The selected usrcID feeds the Enquiry.enqSource_usrcID condition (lookup ID
    ''' 5).
    ''' </summary>
    Private Sub wp_FillSearch_Source()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_sql As String = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & 2 & _
                                 " AND usrcIsActive = " & BooleanValue(True) & _
                               "  ORDER BY usrcName"

            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.DisplayMember = "usrcName"
            cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Same pattern. The selected usrcID feeds the Enquiry.enqPriority_usrcID condition (lookup ID
    ''' 6).
    ''' </summary>
    Private Sub wp_FillSearch_Priority()
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim ls_sql As String = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & 11 & _
                                 " AND usrcIsActive = " & BooleanValue(True) & _
                               "  ORDER BY usrcName"
            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.DisplayMember = "usrcName"
            cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Same pattern. The selected usrcID feeds the Enquiry.enqType_usrcID condition (lookup ID 4).
    ''' </summary>
    Private Sub wp_FillSearch_LeadType()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_sql As String

            ls_sql = "SELECT usrcID, usrcName from usrChild Where usrpID = " & 10 & _
                                                 "" & " AND usrcIsActive = " & BooleanValue(True) & " ORDER BY usrcName ASC"
            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_sql)

            cboSearchValue.DisplayMember = "usrcName"
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.SelectedIndex = -1
            ls_sql = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Same pattern. The selected usrcID feeds the Enquiry.enqStage_usrcID condition (lookup ID 7).
    ''' </summary>
    Private Sub wp_FillSearch_LeadStage()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_sql As String
            ls_sql = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & 12 & _
                                 " AND usrcIsActive = " & BooleanValue(True) & _
                               "  ORDER BY usrcName"
            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            cboSearchValue.ValueMember = "usrcID"
            cboSearchValue.DisplayMember = "usrcName"
            cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Loads active employees by name. The selected empID feeds the Enquiry.empID condition (lookup
    ''' ID 8).
    ''' </summary>
    Private Sub wp_FillSearch_AssignedTo()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_sql As String
            ls_sql = "SELECT empID,empName from Employee WHERE empIsActive =" & BooleanValue(True) & " ORDER BY Employee.empName "

            cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            cboSearchValue.ValueMember = "empID"
            cboSearchValue.DisplayMember = "empName"
            cboSearchValue.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Clicking the title opens the dialog for the current context, preloaded with the current
    ''' title fields. Only when the dialog reports OK are its values copied back, after which the
    ''' title and grid are rebuilt. Cancel leaves everything as it was. Outside edition 5 only the
    ''' Organization context has a dialog.
    ''' </summary>
    Private Sub tsptitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsptitle.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If lg_Edition = 5 Then
                Select Case CallingFrm
                    Case "My"
                        ' The "My" dialog can change only the team, since the employee is always
                        ' the logged-in user.
                        With New frmSetTitleMy
                            .pTeamID = wl_Title_TeamID
                            .pEmpShowNoTeam = wb_Title_Employee_ShowNoTeam
                            .ShowDialog()
                            If .pIsOkAction = True Then
                                wl_Title_TeamID = .pTeamID
                                ws_Title_TeamName = .pTeamName
                                wp_SetIcon()
                                wp_Fill()
                            End If
                        End With

                    Case "Team"
                        With New frmSetTitleTeam
                            .pTeamID = wl_Title_TeamID
                            .pEmpID = wl_Title_empID
                            .ShowDialog()
                            If .pIsOkAction = True Then
                                wl_Title_TeamID = .pTeamID
                                ws_Title_TeamName = .pTeamName
                                wl_Title_empID = .pEmpID
                                ws_Title_empName = .pEmpName
                                wp_SetIcon()
                                wp_Fill()
                            End If
                        End With

                    Case "Coordinator"
                        With New frmSetTitleCoordinator
                            .pEmpID = wl_Title_empID
                            .pTeamID = wl_Title_TeamID
                            .ShowDialog()
                            If .pIsOkAction = True Then
                                wl_Title_empID = .pEmpID
                                ws_Title_empName = .pEmpName
                                wb_Title_Employee_ShowNoTeam = .pEmpShowNoTeam
                                wl_Title_TeamID = .pTeamID
                                ws_Title_TeamName = .pTeamName
                                wp_SetIcon()
                                wp_Fill()
                            End If
                        End With

                    Case "Organization"
                        With New frmSetTitleOrganization()
                            .pTeamID = wl_Title_TeamID
                            .pEmpID = wl_Title_empID
                            .ShowDialog()
                            If .pIsOkAction = True Then
                                wl_Title_empID = .pEmpID
                                ws_Title_empName = .pEmpName
                                wb_Title_Employee_ShowNoTeam = .pEmpShowNoTeam
                                wl_Title_TeamID = .pTeamID
                                ws_Title_TeamName = .pTeamName
                                wp_SetIcon()
                                wp_Fill()
                            End If
                        End With
                End Select
            Else
                If CallingFrm = "Organization" Then
                    With New frmSetTitleOrganization_Others()
                        .pEmpID = wl_Title_empID
                        .ShowDialog()
                        If .pIsOkAction = True Then
                            wl_Title_empID = .pEmpID
                            ws_Title_empName = .pEmpName
                            wp_SetIcon()
                            wp_Fill()
                        End If
                    End With
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Finds the team of wl_Title_empID, so it must run after that field is set. With several
    ''' matching teams, the first returned row is used, since the query has no ORDER BY. With none,
    ''' the team becomes 0 and wp_Fill then filters on " AND Enquiry.tID =0".
    ''' </summary>
    Private Sub wp_Set_Team_by_EmployeeID()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim dt As New DataTable()
            Dim sql As String
            sql = "SELECT t.tID, t.tName " & _
                   "FROM  (Team AS t LEFT JOIN TeamEmployee AS te ON te.tID = t.tID)" & _
                   " LEFT JOIN Employee AS emp ON Te.empID= emp.empID " & _
                   "WHERE te.empID = " & wl_Title_empID
            dt = clsDataStore.Access.FillStatement(sql)
            If dt.Rows.Count > 0 Then
                wl_Title_TeamID = dt.Rows(0)("tID")
                ws_Title_TeamName = dt.Rows(0)("tName")
            Else
                wl_Title_TeamID = 0
                ws_Title_TeamName = "- NO TEAM -"
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Seeds the title fields for the context on load. "My" uses the logged-in employee with no
    ''' team restriction (-1). "Coordinator" takes the first coordinated employee and then looks up
    ''' that employee's team, an order the team lookup depends on. "Team" takes the user's first
    ''' team, and "Organization" starts at -1/-1, meaning all.
    ''' </summary>
    Private Sub wp_set_Title_onLoad()
        Me.Cursor = Cursors.WaitCursor
        Try
            If lg_Edition = 5 Then
                Select Case CallingFrm
                    Case "My"
                        wl_Title_empID = gl_EmpID
                        ws_Title_empName = gs_EmployeeName
                        wb_Title_Employee_ShowNoTeam = gb_Employee_ShowNoTeam
                        wl_Title_TeamID = -1
                        ws_Title_TeamName = " - ALL - "
                    Case "Coordinator"
                        wp_set_Coordinator_FirstEmployee()
                        wp_Set_Team_by_EmployeeID()
                    Case "Team"
                        wp_set_Team_FirstTeam()
                    Case "Organization"
                        wl_Title_TeamID = -1
                        wl_Title_empID = -1
                End Select
            Else
                If CallingFrm = "My" Then
                    wl_Title_empID = gl_EmpID
                    ws_Title_empName = gs_EmployeeName
                ElseIf CallingFrm = "Organization" Then
                    wl_Title_empID = -1
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Counts the active teams of the logged-in user. Either way the team filter is -1, and the
    ''' count only chooses between the NO TEAM and ALL labels.
    ''' </summary>
    Private Sub wp_set_My_FirstTeam()
        Dim ln_Count As Long
        Dim dt As New DataTable()
        Dim sql As String
        Me.Cursor = Cursors.WaitCursor
        Try
            sql = " SELECT Count(t.tID) " & _
                  " from Team t LEFT JOIN TeamEmployee temp ON temp.tID=t.tID " & _
                  " WHERE temp.empID = " & gl_EmpID & _
                  " And t.tIsActive = " & BooleanValue(True)
            ln_Count = clsDataStore.Access.GetSingleValue(sql)
            If ln_Count = 0 Then
                wl_Title_TeamID = -1
                ws_Title_TeamName = " - NO TEAM - "
            Else
                wl_Title_TeamID = -1
                ws_Title_TeamName = " - ALL - "
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Picks, alphabetically, the first active employee coordinated by the user who can be assigned
    ''' leads. If none exists, Rows(0) throws, the message box shows, and the fields keep their
    ''' earlier values (0 and Nothing on first load).
    ''' </summary>
    Private Sub wp_set_Coordinator_FirstEmployee()
        Dim dt As New DataTable()
        Dim sql As String
        Me.Cursor = Cursors.WaitCursor
        Try
            sql = "SELECT Top 1 empID,empName,empShowNoTeam from Employee WHERE empCoordinator_empID=" & gl_EmpID & _
                  " AND empIsActive =" & BooleanValue(True) & _
                  " AND empAssignLeads=" & BooleanValue(True) & _
                  " order by empName "

            dt = clsDataStore.Access.FillStatement(sql)

            wl_Title_empID = dt.Rows(0)("empID")
            ws_Title_empName = dt.Rows(0)("empName")
            wb_Title_Employee_ShowNoTeam = dt.Rows(0)("empShowNoTeam")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Picks, alphabetically, the first active team whose Team.empID is the user. Employee 0 makes
    ''' the listing cover the whole team. With no such team, Rows(0) throws and the fields keep
    ''' their earlier values.
    ''' </summary>
    Private Sub wp_set_Team_FirstTeam()
        Dim dt As New DataTable()
        Dim sql As String
        Me.Cursor = Cursors.WaitCursor
        Try
            sql = "SELECT Top 1 tID,tName from Team WHERE empID=" & gl_EmpID & _
                  " AND tIsActive =" & BooleanValue(True) & _
                  " order by tName "

            dt = clsDataStore.Access.FillStatement(sql)
            wl_Title_TeamID = dt.Rows(0)("tID")
            ws_Title_TeamName = dt.Rows(0)("tName")
            wl_Title_empID = 0
            ws_Title_empName = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnSearchClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearchClose.MouseHover
        Me.Cursor = Cursors.WaitCursor
        Try
            btnSearchClose.ForeColor = Color.Firebrick
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnSearchClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearchClose.MouseLeave
        Me.Cursor = Cursors.WaitCursor
        Try
            btnSearchClose.ForeColor = Color.Black
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Only hides the panel. Its inputs keep their values for the next time it is shown.
    ''' </summary>
    Private Sub btnSearchClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearchClose.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            uegbEC.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsbView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbView.Click
        Try
            wp_View()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Opens the details of the current row's lead as a maximised child of ow_Main. A single
    ''' instance is kept in ObjectForm.go_frmLeadDetails, so an open one is closed and replaced to
    ''' show the newly chosen lead. The calling context and the closure-view flag are passed to it.
    ''' </summary>
    Private Sub wp_View()
        Try
            ' The ID is read from the current row, as in wp_CloseLead, and an empty grid forces 0
            ' so that the message below is shown.
            If grdOpenEnquiry.RowCount = 0 Then
                wl_enqID = 0
            Else
                wl_enqID = CInt(grdOpenEnquiry.Item(0, grdOpenEnquiry.CurrentRow.Index).Value)
            End If
            If wl_enqID = 0 Or IsNothing(wl_enqID) Then
                MsgBox("Please select Lead.", MsgBoxStyle.Exclamation, "QuotationTracker")
                errProvider.SetError(grdOpenEnquiry, "Please select Lead.")
                Exit Sub
            End If
            If IsNothing(ObjectForm.go_frmLeadDetails) = True Then
                ObjectForm.go_frmLeadDetails = New frmLeadDetails()
                With ObjectForm.go_frmLeadDetails
                    .pEnquiyID = wl_enqID
                    .pClosureViewDetails = True
                    .pCallingFrm = CallingFrm
                    .MdiParent = ow_Main
                    .WindowState = FormWindowState.Maximized
                    .Show()
                End With

            Else
                ObjectForm.go_frmLeadDetails.Close()
                ObjectForm.go_frmLeadDetails = Nothing
                ObjectForm.go_frmLeadDetails = New frmLeadDetails()
                With ObjectForm.go_frmLeadDetails
                    .pEnquiyID = wl_enqID
                    .pClosureViewDetails = True
                    .pCallingFrm = CallingFrm
                    .MdiParent = ow_Main
                    .WindowState = FormWindowState.Maximized
                    .Show()
                End With

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub grdOpenEnquiry_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdOpenEnquiry.CellContentClick

    End Sub

    Private Sub grdOpenEnquiry_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdOpenEnquiry.CellLeave

    End Sub

    Private Sub grdOpenEnquiry_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles grdOpenEnquiry.KeyPress

    End Sub
End Class
