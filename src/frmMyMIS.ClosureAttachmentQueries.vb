' Builds the SQL text for four grouped-count queries on this form, and handles closing the form
' and opening the quick-date menu. Two queries count enquiries whose status ID is 2 (labelled
' Lost) or 3 (labelled Cancel), grouped by reason name. The other two count attachment rows and
' FTP rows, grouped by document type. Each query function starts from a fixed SELECT and appends
' employee and team clauses chosen from lg_Edition, CallingFrm, wl_Title_empID and
' wl_Title_TeamID. It then gives the text to a ClsConditionBuilder as its BaseQuery, adds a date
' condition from the From and To pickers, and appends GROUP BY last. The scope values and pickers
' are only read here, so they must be set before any query function is called.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmMyMIS
    Inherits System.Windows.Forms.Form
    Implements IMaster

    ''' <summary>
    ''' Returns SQL that counts status-2 enquiries per reason name, or Nothing if building it
    ''' throws. The function name is the result variable, so each "wf_Query_1203 = wf_Query_1203
    ''' &amp; ..." line below appends to the text that will be returned.
    ''' </summary>
    Private Function wf_Query_1203() As String
        Me.Cursor = Cursors.WaitCursor
        Dim lc_ConditionBuilder As New ClsConditionBuilder
        Try

            ' The LEFT JOIN keeps enquiries with no matching usrChild row, and they are counted in
            ' a group whose name is NULL. The [%] column is the literal 0.01 on every row and is
            ' not computed by this SQL. The base text already has a WHERE, so every scope clause
            ' below starts with AND.
            wf_Query_1203 = "SELECT usrChild.usrcName AS [Lost],Count(Enquiry.enqID) AS [Count], 0.01 AS [%] " & _
                            "FROM Enquiry " & _
                            "LEFT JOIN usrChild ON Enquiry.enqReason_usrcID= usrChild.usrcID  " & _
                            "WHERE Enquiry.enqStatus_syscID=" & 2

            ' Scope clauses depend on the edition and the calling form. With edition 5 and a
            ' CallingFrm other than the five names tested, no scope clause is added, so only the
            ' status and date filters apply.
            If lg_Edition = 5 Then

                Dim loCallingFrm As String = Me.CallingFrm

                ' For My and Coordinator the employee filter is always added, even for an employee
                ' ID of 0 or -1. The team filter is skipped only for team -1. Example: employee 7
                ' and team -1 give " AND Enquiry.empID =7 " and nothing more.
                If loCallingFrm = "My" Then
                    wf_Query_1203 = wf_Query_1203 & " AND Enquiry.empID =" & wl_Title_empID & " "
                    If wl_Title_TeamID <> -1 Then
                        wf_Query_1203 = wf_Query_1203 & " AND Enquiry.tID =" & wl_Title_TeamID
                    End If

                ElseIf loCallingFrm = "Coordinator" Then

                    wf_Query_1203 = wf_Query_1203 & " AND Enquiry.empID =" & wl_Title_empID & " "
                    If wl_Title_TeamID <> -1 Then
                        wf_Query_1203 = wf_Query_1203 & " AND Enquiry.tID =" & wl_Title_TeamID
                    End If

                ElseIf loCallingFrm = "Team" Then
                    ' An employee ID of 0 means the whole team. Team 4 with employee 0 gives " AND
                    ' Enquiry.tID =4 ", and team 4 with employee 7 adds both the team and the
                    ' employee clause.
                    If wl_Title_empID = 0 Then
                        wf_Query_1203 = wf_Query_1203 & " AND Enquiry.tID =" & wl_Title_TeamID & " "
                    Else
                        wf_Query_1203 = wf_Query_1203 & " AND Enquiry.tID =" & wl_Title_TeamID
                        wf_Query_1203 = wf_Query_1203 & " AND Enquiry.empID=" & wl_Title_empID & " "
                    End If

                ElseIf loCallingFrm = "Adhoc" Then

                    ' A single filter is chosen only when exactly one of the two IDs is 0. Every
                    ' other combination falls to the Else and filters on both. Example: team 0 and
                    ' employee 0 give "tID =0 AND empID=0", which matches only rows stored with
                    ' those zero IDs.
                    If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then
                        wf_Query_1203 = wf_Query_1203 & " AND Enquiry.empID=" & wl_Title_empID
                    ElseIf wl_Title_TeamID <> 0 And wl_Title_empID = 0 Then
                        wf_Query_1203 = wf_Query_1203 & " AND Enquiry.tID =" & wl_Title_TeamID
                    Else
                        wf_Query_1203 = wf_Query_1203 & " AND Enquiry.tID =" & wl_Title_TeamID
                        wf_Query_1203 = wf_Query_1203 & " AND Enquiry.empID=" & wl_Title_empID
                    End If

                ElseIf loCallingFrm = "Organization" Then

                    ' Team -1 together with employee -1 leaves the scope unfiltered, since the
                    ' assignment changes nothing. If only one of them is -1, the later branches
                    ' still build clauses from that -1 value.
                    If wl_Title_TeamID = -1 And wl_Title_empID = -1 Then
                        wf_Query_1203 = wf_Query_1203
                    ElseIf wl_Title_empID = 0 Then
                        wf_Query_1203 = wf_Query_1203 & " AND Enquiry.tID =" & wl_Title_TeamID & " "
                    Else
                        wf_Query_1203 = wf_Query_1203 & " AND Enquiry.tID =" & wl_Title_TeamID
                        wf_Query_1203 = wf_Query_1203 & " AND Enquiry.empID=" & wl_Title_empID & " "
                    End If
                End If
            Else
                ' Outside edition 5 the team is ignored, and only a positive employee ID narrows
                ' the result. An ID of 0 or below means all employees.
                If wl_Title_empID > 0 Then
                    wf_Query_1203 = wf_Query_1203 & " AND Enquiry.empID= " & wl_Title_empID & " "
                End If

            End If

            ' The scoped text becomes the builder's starting query. The date condition is added to
            ' the builder, and GetQuery returns the combined text.
            lc_ConditionBuilder.BaseQuery = wf_Query_1203

            ' Dates are filtered only when both pickers are enabled. The three Checked
            ' combinations below exclude each other, and with neither picker checked no date
            ' condition is added. The column name passed to the builder is unqualified.
            If dtpFromDate.Enabled = True And dtpToDate.Enabled = True Then

                If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                    ' The From bound passes .Date, as the Between case below does, so a From
                    ' value of 10:30 is sent as midnight. The To-only bound passes Value with its
                    ' time of day.
                    lc_ConditionBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, Nothing, True)
                End If

                ' When both pickers are checked, both Between bounds are cut to midnight. For
                ' example, To = 15 March 18:00 is passed as 15 March 00:00.
                If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                    lc_ConditionBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)
                End If

                If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                    lc_ConditionBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                End If
            End If
            ' In SQL, GROUP BY must follow every WHERE condition, so it is appended only after the
            ' builder has produced the final filtered text.
            wf_Query_1203 = lc_ConditionBuilder.GetQuery
            wf_Query_1203 = wf_Query_1203 & " GROUP BY usrChild.usrcName"
            ' The cursor is reset before Exit Function because the reset after End Try is reached
            ' only after an exception has been caught.
            Me.Cursor = Cursors.Arrow
            Exit Function

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            ' After the user has seen the message, the caller receives Nothing instead of SQL
            ' text. Any caller that runs the result should test for Nothing first.
            wf_Query_1203 = Nothing
        End Try
        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Built the same way as wf_Query_1203, but for status ID 3, with the reason column labelled
    ''' [Cancel]. The scope and date rules are identical, so a change to one usually needs the same
    ''' change in the other.
    ''' </summary>
    Private Function wf_Query_1204() As String
        Me.Cursor = Cursors.WaitCursor
        Dim lc_ConditionBuilder As New ClsConditionBuilder
        Try

            ' Rows with no matching usrChild reason are grouped under a NULL name, and [%] is
            ' again the fixed 0.01. The leading WHERE on the status means every scope clause below
            ' is joined with AND.
            wf_Query_1204 = "SELECT usrChild.usrcName AS [Cancel],Count(Enquiry.enqID) AS [Count], 0.01 AS [%] " & _
                            "FROM Enquiry " & _
                            "LEFT JOIN usrChild ON Enquiry.enqReason_usrcID= usrChild.usrcID  " & _
                            "WHERE Enquiry.enqStatus_syscID=" & 3

            If lg_Edition = 5 Then

                Dim loCallingFrm As String = Me.CallingFrm

                If loCallingFrm = "My" Then
                    wf_Query_1204 = wf_Query_1204 & " AND Enquiry.empID =" & wl_Title_empID & " "
                    If wl_Title_TeamID <> -1 Then
                        wf_Query_1204 = wf_Query_1204 & " AND Enquiry.tID =" & wl_Title_TeamID
                    End If

                ElseIf loCallingFrm = "Coordinator" Then

                    wf_Query_1204 = wf_Query_1204 & " AND Enquiry.empID =" & wl_Title_empID & " "
                    If wl_Title_TeamID <> -1 Then
                        wf_Query_1204 = wf_Query_1204 & " AND Enquiry.tID =" & wl_Title_TeamID
                    End If

                ElseIf loCallingFrm = "Team" Then
                    If wl_Title_empID = 0 Then
                        wf_Query_1204 = wf_Query_1204 & " AND Enquiry.tID =" & wl_Title_TeamID & " "
                    Else
                        wf_Query_1204 = wf_Query_1204 & " AND Enquiry.tID =" & wl_Title_TeamID
                        wf_Query_1204 = wf_Query_1204 & " AND Enquiry.empID=" & wl_Title_empID & " "
                    End If

                ElseIf loCallingFrm = "Adhoc" Then

                    If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then
                        wf_Query_1204 = wf_Query_1204 & " AND Enquiry.empID=" & wl_Title_empID
                    ElseIf wl_Title_TeamID <> 0 And wl_Title_empID = 0 Then
                        wf_Query_1204 = wf_Query_1204 & " AND Enquiry.tID =" & wl_Title_TeamID
                    Else
                        wf_Query_1204 = wf_Query_1204 & " AND Enquiry.tID =" & wl_Title_TeamID
                        wf_Query_1204 = wf_Query_1204 & " AND Enquiry.empID=" & wl_Title_empID
                    End If

                ElseIf loCallingFrm = "Organization" Then

                    If wl_Title_TeamID = -1 And wl_Title_empID = -1 Then
                        wf_Query_1204 = wf_Query_1204
                    ElseIf wl_Title_empID = 0 Then
                        wf_Query_1204 = wf_Query_1204 & " AND Enquiry.tID =" & wl_Title_TeamID & " "
                    Else
                        wf_Query_1204 = wf_Query_1204 & " AND Enquiry.tID =" & wl_Title_TeamID
                        wf_Query_1204 = wf_Query_1204 & " AND Enquiry.empID=" & wl_Title_empID & " "
                    End If
                End If
            Else
                If wl_Title_empID > 0 Then
                    wf_Query_1204 = wf_Query_1204 & " AND Enquiry.empID= " & wl_Title_empID & " "
                End If

            End If

            lc_ConditionBuilder.BaseQuery = wf_Query_1204

            ' This uses the same three exclusive picker cases as the Lost query, again on
            ' enqStatusDate. With neither picker checked, the date range is open.
            If dtpFromDate.Enabled = True And dtpToDate.Enabled = True Then

                If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                    lc_ConditionBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, Nothing, True)
                End If

                If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                    lc_ConditionBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)
                End If

                If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                    lc_ConditionBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                End If
            End If
            ' GetQuery returns the base text plus any date condition, and grouping by reason name
            ' is appended after it.
            wf_Query_1204 = lc_ConditionBuilder.GetQuery
            wf_Query_1204 = wf_Query_1204 & " GROUP BY usrChild.usrcName"
            Me.Cursor = Cursors.Arrow
            Exit Function

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            wf_Query_1204 = Nothing
        End Try
        Me.Cursor = Cursors.Arrow

    End Function

    ''' <summary>
    ''' Returns SQL that counts EnquiryAttachment rows per document type, joined to usrChild through
    ''' eaType_usrcID. Count(EnquiryAttachment.enqID) counts rows, not distinct enquiries, and skips
    ''' rows whose enqID is NULL. An enquiry with three attachments of one type adds 3 to that type.
    ''' </summary>
    Private Function wf_Query_1301() As String
        Me.Cursor = Cursors.WaitCursor
        Dim lc_ConditionBuilder As New ClsConditionBuilder
        Try
            ' Enquiry is LEFT JOINed, so an attachment with no matching enquiry has NULL empID and
            ' tID. Any scope clause drops such a row, and an unscoped run keeps it.
            wf_Query_1301 = "SELECT usrChild.usrcName AS [Document Type],Count(EnquiryAttachment.enqID) AS [Count], 0.01 AS [%] " & _
            "FROM (EnquiryAttachment LEFT JOIN Enquiry ON EnquiryAttachment.enqID = Enquiry.enqID) " & _
            "LEFT JOIN usrChild ON EnquiryAttachment.eaType_usrcID = usrChild.usrcID "

            ' The base has no WHERE, so the first scope clause in each branch starts with WHERE
            ' and any later one with AND. When no clause is added, BaseQuery reaches the builder
            ' with no WHERE at all. This happens for Organization with -1 and -1, for an unlisted
            ' CallingFrm, or outside edition 5 with an employee ID of 0 or less.
            If lg_Edition = 5 Then

                Dim loCallingFrm As String = Me.CallingFrm

                If loCallingFrm = "My" Then
                    wf_Query_1301 = wf_Query_1301 & " WHERE Enquiry.empID =" & wl_Title_empID & " "
                    If wl_Title_TeamID <> -1 Then
                        wf_Query_1301 = wf_Query_1301 & " AND Enquiry.tID =" & wl_Title_TeamID
                    End If

                ElseIf loCallingFrm = "Coordinator" Then

                    wf_Query_1301 = wf_Query_1301 & " WHERE Enquiry.empID =" & wl_Title_empID & " "
                    If wl_Title_TeamID <> -1 Then
                        wf_Query_1301 = wf_Query_1301 & " AND Enquiry.tID =" & wl_Title_TeamID
                    End If

                ElseIf loCallingFrm = "Team" Then
                    ' Employee 0 again means the whole team. Team 4 with employee 7 gives " WHERE
                    ' Enquiry.tID =4 AND Enquiry.empID=7 ".
                    If wl_Title_empID = 0 Then
                        wf_Query_1301 = wf_Query_1301 & " WHERE Enquiry.tID =" & wl_Title_TeamID & " "
                    Else
                        wf_Query_1301 = wf_Query_1301 & " WHERE Enquiry.tID =" & wl_Title_TeamID
                        wf_Query_1301 = wf_Query_1301 & " AND Enquiry.empID=" & wl_Title_empID & " "
                    End If

                ElseIf loCallingFrm = "Adhoc" Then

                    ' These are the same Adhoc rules as in the enquiry queries. Exactly one zero
                    ' ID selects a single filter, and every other combination filters on both.
                    If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then
                        wf_Query_1301 = wf_Query_1301 & " WHERE Enquiry.empID=" & wl_Title_empID
                    ElseIf wl_Title_TeamID <> 0 And wl_Title_empID = 0 Then
                        wf_Query_1301 = wf_Query_1301 & " WHERE Enquiry.tID =" & wl_Title_TeamID
                    Else
                        wf_Query_1301 = wf_Query_1301 & " WHERE Enquiry.tID =" & wl_Title_TeamID
                        wf_Query_1301 = wf_Query_1301 & " AND Enquiry.empID=" & wl_Title_empID
                    End If

                ElseIf loCallingFrm = "Organization" Then

                    If wl_Title_TeamID = -1 And wl_Title_empID = -1 Then
                        wf_Query_1301 = wf_Query_1301
                    ElseIf wl_Title_empID = 0 Then
                        wf_Query_1301 = wf_Query_1301 & " WHERE Enquiry.tID =" & wl_Title_TeamID & " "
                    Else
                        wf_Query_1301 = wf_Query_1301 & " WHERE Enquiry.tID =" & wl_Title_TeamID
                        wf_Query_1301 = wf_Query_1301 & " AND Enquiry.empID=" & wl_Title_empID & " "
                    End If
                End If
            Else
                If wl_Title_empID > 0 Then
                    wf_Query_1301 = wf_Query_1301 & " WHERE Enquiry.empID= " & wl_Title_empID & " "
                End If

            End If

            lc_ConditionBuilder.BaseQuery = wf_Query_1301

            ' Date filters here use eaDate on the attachment rows rather than the enquiry status
            ' date. From-only and Between bounds are cut to midnight, and To-only passes the
            ' picker's full value.
            If dtpFromDate.Enabled = True And dtpToDate.Enabled = True Then

                If dtpFromDate.Checked = True And dtpToDate.Checked = False Then

                    lc_ConditionBuilder.Add("eaDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, Nothing, True)
                End If
                If dtpFromDate.Checked = True And dtpToDate.Checked = True Then

                    lc_ConditionBuilder.Add("eaDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)
                End If

                If dtpFromDate.Checked = False And dtpToDate.Checked = True Then

                    lc_ConditionBuilder.Add("eaDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                End If
            End If

            ' GROUP BY is appended after the builder output so that it follows any date condition.
            ' Every returned row is one document type with its attachment count.
            wf_Query_1301 = lc_ConditionBuilder.GetQuery
            wf_Query_1301 = wf_Query_1301 & " GROUP BY usrChild.usrcName"
            Me.Cursor = Cursors.Arrow
            Exit Function

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            ' On failure the message has already been shown, and the caller gets Nothing.
            wf_Query_1301 = Nothing

        End Try
        Me.Cursor = Cursors.Arrow

    End Function


    ''' <summary>
    ''' Has the same shape as wf_Query_1301, but for EnquiryFTP rows grouped through efType_usrcID.
    ''' Rows are counted, not distinct enquiries, and rows with a NULL enqID are not counted.
    ''' </summary>
    Private Function wf_Query_1501() As String
        Me.Cursor = Cursors.WaitCursor
        Dim lc_ConditionBuilder As New ClsConditionBuilder
        Try
            ' The Enquiry table is joined only to read empID and tID for the scope clauses. The
            ' counted rows and their type come from EnquiryFTP.
            wf_Query_1501 = "SELECT usrChild.usrcName AS [Document Type],Count(EnquiryFTP.enqID) AS [Count], 0.01 AS [%] " & _
            "FROM (EnquiryFTP LEFT JOIN Enquiry ON EnquiryFTP.enqID = Enquiry.enqID) " & _
            "LEFT JOIN usrChild ON EnquiryFTP.efType_usrcID = usrChild.usrcID "

            ' This uses the same scope branches as the attachment query. The first clause added
            ' starts with WHERE because the base text has none.
            If lg_Edition = 5 Then

                Dim loCallingFrm As String = Me.CallingFrm

                If loCallingFrm = "My" Then
                    wf_Query_1501 = wf_Query_1501 & " WHERE Enquiry.empID =" & wl_Title_empID & " "
                    If wl_Title_TeamID <> -1 Then
                        wf_Query_1501 = wf_Query_1501 & " AND Enquiry.tID =" & wl_Title_TeamID
                    End If

                ElseIf loCallingFrm = "Coordinator" Then

                    wf_Query_1501 = wf_Query_1501 & " WHERE Enquiry.empID =" & wl_Title_empID & " "
                    If wl_Title_TeamID <> -1 Then
                        wf_Query_1501 = wf_Query_1501 & " AND Enquiry.tID =" & wl_Title_TeamID
                    End If

                ElseIf loCallingFrm = "Team" Then
                    If wl_Title_empID = 0 Then
                        wf_Query_1501 = wf_Query_1501 & " WHERE Enquiry.tID =" & wl_Title_TeamID & " "
                    Else
                        wf_Query_1501 = wf_Query_1501 & " WHERE Enquiry.tID =" & wl_Title_TeamID
                        wf_Query_1501 = wf_Query_1501 & " AND Enquiry.empID=" & wl_Title_empID & " "
                    End If

                ElseIf loCallingFrm = "Adhoc" Then

                    If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then
                        wf_Query_1501 = wf_Query_1501 & " WHERE Enquiry.empID=" & wl_Title_empID
                    ElseIf wl_Title_TeamID <> 0 And wl_Title_empID = 0 Then
                        wf_Query_1501 = wf_Query_1501 & " WHERE Enquiry.tID =" & wl_Title_TeamID
                    Else
                        wf_Query_1501 = wf_Query_1501 & " WHERE Enquiry.tID =" & wl_Title_TeamID
                        wf_Query_1501 = wf_Query_1501 & " AND Enquiry.empID=" & wl_Title_empID
                    End If

                ElseIf loCallingFrm = "Organization" Then

                    If wl_Title_TeamID = -1 And wl_Title_empID = -1 Then
                        wf_Query_1501 = wf_Query_1501
                    ElseIf wl_Title_empID = 0 Then
                        wf_Query_1501 = wf_Query_1501 & " WHERE Enquiry.tID =" & wl_Title_TeamID & " "
                    Else
                        wf_Query_1501 = wf_Query_1501 & " WHERE Enquiry.tID =" & wl_Title_TeamID
                        wf_Query_1501 = wf_Query_1501 & " AND Enquiry.empID=" & wl_Title_empID & " "
                    End If
                End If
            Else
                If wl_Title_empID > 0 Then
                    wf_Query_1501 = wf_Query_1501 & " WHERE Enquiry.empID= " & wl_Title_empID & " "
                End If

            End If

            lc_ConditionBuilder.BaseQuery = wf_Query_1501

            ' The date range applies to efDate on the FTP rows. With neither picker checked, or
            ' with either picker disabled, no date condition is added.
            If dtpFromDate.Enabled = True And dtpToDate.Enabled = True Then
                If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                    lc_ConditionBuilder.Add("efDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, Nothing, True)
                End If

                If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                    lc_ConditionBuilder.Add("efDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)
                End If

                If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                    lc_ConditionBuilder.Add("efDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                End If
            End If
            ' The builder's text comes first, then the grouping on document type name.
            wf_Query_1501 = lc_ConditionBuilder.GetQuery
            wf_Query_1501 = wf_Query_1501 & " GROUP BY usrChild.usrcName"
            Me.Cursor = Cursors.Arrow
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            wf_Query_1501 = Nothing

        End Try
        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Closing is handed to wp_Close, which reports its own exceptions. The message box here covers
    ''' only errors raised by the call itself.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            wp_Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub wp_Close()
        Try
            ' Me.Close raises the form's closing events. An exception thrown from their handlers
            ' is shown here instead of leaving this method.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' The wait cursor is set before the Try block and reset after it. The catch only shows a
    ''' message and falls through, so the cursor returns to Arrow on both paths.
    ''' </summary>
    Private Sub tsmiThisWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim ldtStartDate As Date
            Dim ldtEndDate As Date

            dtpFromDate.Value = ldtStartDate
            dtpToDate.Value = ldtEndDate

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub tsmiLastWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor

        Try

            Dim ldtStartDate As Date
            Dim ldtEndDate As Date

            dtpFromDate.Value = ldtStartDate
            dtpToDate.Value = ldtEndDate

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
        Me.Cursor = Cursors.Arrow

    End Sub
    Private Sub tsmiThisMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor

        Try

            Dim ldtFirstDateOfMonth As Date
            Dim ldtLastDateOfMonth As Date

            dtpFromDate.Value = ldtFirstDateOfMonth
            dtpToDate.Value = ldtLastDateOfMonth

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub tsmiLastMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor

        Try

            Dim ldtLastMonthFirstDate As Date
            Dim ldtLastMonthLastDate As Date

            dtpFromDate.Value = ldtLastMonthFirstDate
            dtpToDate.Value = ldtLastMonthLastDate

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
        Me.Cursor = Cursors.Arrow

    End Sub
    Private Sub tsmiThisYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor

        Try

            Dim ldtFirstDateOfYear As Date
            Dim ldtLastDateOfYear As Date

            dtpFromDate.Value = ldtFirstDateOfYear
            dtpToDate.Value = ldtLastDateOfYear

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
        Me.Cursor = Cursors.Arrow

    End Sub
    Private Sub tsmiLastYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor

        Try

            Dim ldtLastYearFirstDate As Date
            Dim ldtLastYearLastDate As Date

            dtpFromDate.Value = ldtLastYearFirstDate
            dtpToDate.Value = ldtLastYearLastDate

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Opens cmsQuickDateQ attached to btnDates. The point is in btnDates' client coordinates, so
    ''' the menu's top-left corner appears 2 pixels right of and below the button's top-left corner.
    ''' </summary>
    Private Sub btnDates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDates.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim loStartPoint As New Point
            loStartPoint.X = 2
            loStartPoint.Y = 2
            ' Show with a control and a point positions the menu relative to that control, not the
            ' screen, so moving the button moves the menu with it.
            Me.cmsQuickDateQ.Show(Me.btnDates, loStartPoint)
            ' Point is a structure, so assigning Nothing resets it to (0,0). The menu already
            ' shown keeps the position it was given.
            loStartPoint = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' The cursor is reset after the Try block, so an exception from Show still leaves the
        ' Arrow cursor once its message is closed.
        Me.Cursor = Cursors.Arrow

    End Sub

End Class
