' Drives the header of an MIS form. It reads two attachment switches from SystemSettingsChild into
' form flags, builds the toolstrip icon and two-line title from CallingFrm and the
' ws_Title_/wl_Title_ fields, and sets label captions from the selected tree node. Those fields
' and CallingFrm must be set before wp_SetIcon runs, because it only reads them. Each routine
' shows a wait cursor and reports any exception in a "QuotationTracker" message box. Because the
' exception is caught, the arrow cursor is restored after a failure too.
Option Explicit On
Imports System.Data.SqlClient

Partial Public Class frmMyMIS
    Inherits System.Windows.Forms.Form
    Implements IMaster

    ''' <summary>
    ''' Backed by ls_callingfrm. wp_SetIcon matches this value against fixed strings, so a value
    ''' outside them leaves the icon and title unchanged when lg_Edition is 5.
    ''' </summary>
    Public Property CallingFrm() As String
        Get
            Return ls_callingfrm
        End Get
        Set(ByVal value As String)
            ls_callingfrm = value
        End Set
    End Property


#Region "IMaster"

    ''' <summary>
    ''' Each IMaster member catches any exception and shows its message rather than letting it reach
    ''' the caller.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the switch stored in the SystemSettingsChild row with sscID 2 into
    ''' wb_EnableAttachment.
    ''' </summary>
    Private Sub wp_Retrieve_Attachment()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Both comparisons are always evaluated because And does not short-circuit. For any
            ' other license type or edition, the flag is forced to False without a query.
            If lg_LicenseType <> 3 And lg_Edition = 5 Then
                Dim dtAttachment As New DataTable
                Dim sSql As String
                sSql = "SELECT sscText1,sscYesNo1 FROM SystemSettingsChild " + _
                        "WHERE sscID = " & 2

                dtAttachment = clsDataStore.Access.FillStatement(sSql)

                ' Only the first row is read, and a DBNull sscYesNo1 counts as False. If the query
                ' returns no rows, Rows(0) throws, the message box appears, and the flag keeps its
                ' earlier value.
                If IsDBNull(dtAttachment.Rows(0).Item("sscYesNo1")) Then
                    wb_EnableAttachment = False
                Else
                    wb_EnableAttachment = dtAttachment.Rows(0).Item("sscYesNo1")
                End If

            Else
                wb_EnableAttachment = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Mirrors wp_Retrieve_Attachment, but reads the row with sscID 3 into wb_EnableAttachmentS
    ''' under the same license and edition gate.
    ''' </summary>
    Private Sub wp_Retrieve_AttachmentS()
        Me.Cursor = Cursors.WaitCursor
        Try
            If lg_LicenseType <> 3 And lg_Edition = 5 Then
                Dim dtAttachmentS As New DataTable
                Dim sSql As String
                sSql = "SELECT sscYesNo1 FROM SystemSettingsChild " + _
                        "WHERE sscID = " & 3
                dtAttachmentS = clsDataStore.Access.FillStatement(sSql)
                If IsDBNull(dtAttachmentS.Rows(0).Item("sscYesNo1")) Then
                    wb_EnableAttachmentS = False
                Else
                    wb_EnableAttachmentS = dtAttachmentS.Rows(0).Item("sscYesNo1")
                End If


            Else
                wb_EnableAttachmentS = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Sets the icon, its tooltip and the title text from CallingFrm, with a richer set of modes
    ''' when lg_Edition is 5.
    ''' </summary>
    Private Sub wp_SetIcon()
        Me.Cursor = Cursors.WaitCursor
        Try
            If lg_Edition = 5 Then
                Select Case CallingFrm
                    Case "My"
                        tspIcon.Image = My.Resources.MyMenu2018
                        tspIcon.ToolTipText = "My"
                        tsptitle.Text = "My MIS" & vbNewLine & ws_Title_empName & " (" & ws_Title_TeamName & ")"
                    Case "Team"
                        tspIcon.Image = My.Resources.Team2022
                        tspIcon.ToolTipText = "Team"
                        ' These two checks are independent. When both IDs are non-zero, the second
                        ' assignment wins and names the employee. When both are zero, the title is
                        ' left as it was.
                        If wl_Title_TeamID <> 0 Then
                            tsptitle.Text = "Team MIS" & vbNewLine & ws_Title_TeamName & " (All Employees)"
                        End If
                        If wl_Title_empID <> 0 Then
                            tsptitle.Text = "Team MIS" & vbNewLine & ws_Title_empName & " (" & ws_Title_TeamName & ")"
                        End If
                    Case "Coordinator"
                        tspIcon.Image = My.Resources.Coordinator2022
                        tspIcon.ToolTipText = "Coordinator"
                        tsptitle.Text = "Coordinator MIS" + vbNewLine + ws_Title_empName + " (" + ws_Title_TeamName + ")"
                    Case "Adhoc"
                        tspIcon.Image = My.Resources.Adhoc2022
                        tspIcon.ToolTipText = "Adhoc"
                        ' Example: team 4 with employee 0 gives the team "(All Employees)" title.
                        ' Team 0 with employee 9 skips this block, and the check below gives a
                        ' title with only the employee name. Team 0 with employee 0 leaves the
                        ' title unchanged.
                        If wl_Title_TeamID <> 0 And wl_Title_empID = 0 Then
                            tsptitle.Text = "Adhoc MIS" & vbNewLine & ws_Title_TeamName & " (All Employees)"
                        ElseIf wl_Title_TeamID <> 0 And wl_Title_empID <> 0 Then
                            tsptitle.Text = "Adhoc MIS" & vbNewLine & ws_Title_empName & " (" & ws_Title_TeamName & ")"
                        End If
                        If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then
                            tsptitle.Text = "Adhoc MIS" + vbNewLine + ws_Title_empName
                        End If
                    Case "Organization"
                        tspIcon.Image = My.Resources.OrgMenu2018a
                        tspIcon.ToolTipText = "Organization"
                        ' -1 in both IDs means the "ALL" title. A mixed pair such as team -1 with
                        ' employee 0 matches no branch and keeps the old title.
                        If wl_Title_TeamID = -1 And wl_Title_empID = -1 Then
                            tsptitle.Text = "Organization MIS" & vbNewLine & " - ALL - "
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID = 0 Then
                            tsptitle.Text = "Organization MIS" & vbNewLine & ws_Title_TeamName & " (All Employees)"
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID >= 0 Then
                            tsptitle.Text = "Organization MIS" & vbNewLine & ws_Title_empName & " (" & ws_Title_TeamName & ")"
                        End If
                End Select
            Else
                ' Outside edition 5, only "My" is distinguished; every other CallingFrm gets the
                ' Organization icon. An employee ID of -1 drops the name line.
                If CallingFrm = "My" Then
                    tspIcon.Image = My.Resources.MyMenu2018
                    tspIcon.ToolTipText = "My"
                    If wl_Title_empID = -1 Then
                        tsptitle.Text = "My MIS"
                    Else
                        tsptitle.Text = "My MIS" & vbNewLine & ws_Title_empName
                    End If
                Else
                    tspIcon.Image = My.Resources.OrgMenu2018a
                    tspIcon.ToolTipText = "Organization"
                    If wl_Title_empID = -1 Then
                        tsptitle.Text = "Organization MIS" & vbNewLine & " - ALL - "
                    Else
                        tsptitle.Text = "Organization MIS" & vbNewLine & ws_Title_empName
                    End If
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Sets lblCustomTitle from the selected node's Tag. No other caption is ever assigned, so
    ''' unmatched tags keep the current text.
    ''' </summary>
    Private Sub wp_SetCustomTitle()
        Me.Cursor = Cursors.WaitCursor
        Dim ls_tag As String
        Try
            ' If no node is selected, SelectedNode is Nothing and the resulting exception is shown
            ' in the message box.
            ls_tag = CStr(tvMIS.SelectedNode.Tag)

            Select Case ls_tag
                Case "1001", "1002", "1003", "1005"
                    lblCustomTitle.Text = "Quotation Date"
            End Select

            ' Tags 1004 and 1006 count only for editions 4 and 7. Edition 5 uses the six-digit
            ' tags checked next instead.
            If lg_Edition = 4 Or lg_Edition = 7 Then
                Select Case ls_tag
                    Case "1004", "1006"
                        lblCustomTitle.Text = "Quotation Date"
                End Select
            End If

            If lg_Edition = 5 Then
                Select Case ls_tag
                    Case "100401", "100402", "100601", "100602"
                        lblCustomTitle.Text = "Quotation Date"
                End Select
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Always writes the same fixed caption to lblFilteredBy.
    ''' </summary>
    Private Sub wp_AdvanceFilterTitle()
        Me.Cursor = Cursors.WaitCursor
        Try
            lblFilteredBy.Text = "Advance filter"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

End Class
