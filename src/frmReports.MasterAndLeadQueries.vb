' Builds the SQL SELECT strings behind the master-data lists (tax, teams, team members, brands,
' terms and term details) and the lead listings, with bracketed aliases as display-ready column
' names. Each function sets the wait cursor and returns its SQL. On an exception it shows a
' message box, restores the arrow cursor and returns Nothing. The success path leaves the wait
' cursor on, so the caller must reset it. The two lead queries limit rows by employee and team
' using form-level values (lg_Edition, CallingFrm, wl_Title_empID, wl_Title_TeamID); wf_Query_1101
' also adds an optional date range from the two date pickers, and wf_Query_1102 instead fixes the
' status to 0.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.ControlChars
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmReports
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns every row of the Tax table with no ORDER BY, so rows come back in whatever order the
    ''' database returns them.
    ''' </summary>
    Private Function wf_Query_1005() As String
        ' The cursor is only reset in the Catch block, so after a normal return it stays as the
        ' wait cursor until the caller changes it.
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim FinalQuery As String

            FinalQuery = "SELECT taxName AS [Tax Name],taxPercentage AS [Percentage (%)],TaxAmount AS [Amount], taxAddDeduct AS [Add/Deduct], taxIsActive AS [IsActive] FROM Tax"
            wf_Query_1005 = FinalQuery

        Catch ex As Exception
            ' The return value was never assigned on this path, so the caller receives Nothing
            ' instead of a query string.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Me.Cursor = Cursors.Arrow
        End Try
    End Function
    ''' <summary>
    ''' Lists teams sorted by name; both joins are LEFT JOINs, so a team with no owner or an
    ''' unmatched type still appears, with Null in Owner or Type.
    ''' </summary>
    Private Function wf_Query_100601() As String
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim FinalQuery As String

            FinalQuery = " SELECT Team.tName As [Team Name], ucType.usrcName AS [Type], Team.tCreatedDate As [Created On], Employee.empName As Owner, tRemarks AS [Notes],tIsActive AS [IsActive] FROM (Team LEFT JOIN Employee ON Team.empID = Employee.empID)  LEFT JOIN usrChild AS ucType ON ucType.usrcID= Team.tType_usrcID  ORDER BY Team.tName "
            wf_Query_100601 = FinalQuery

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Me.Cursor = Cursors.Arrow
        End Try
    End Function

    ''' <summary>
    ''' Lists team memberships starting from TeamEmployee; a link row whose team or employee has no
    ''' match still appears, with a Null name in that column.
    ''' </summary>
    Private Function wf_Query_100602() As String
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim FinalQuery As String

            FinalQuery = "SELECT Team.tName AS [Team],Employee.empName AS [Employee] FROM (TeamEmployee LEFT JOIN Team ON Team.tID = TeamEmployee.tID) LEFT JOIN Employee ON Employee.empID = TeamEmployee.empID"
            wf_Query_100602 = FinalQuery

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Me.Cursor = Cursors.Arrow
        End Try
    End Function

    ''' <summary>
    ''' Lists brands sorted by name.
    ''' </summary>
    Private Function wf_Query_1008() As String
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim FinalQuery As String

            ' The pieces are joined with leading and trailing spaces; removing one would run two
            ' SQL tokens together.
            FinalQuery = " SELECT bndName AS [Name], bndContactPerson AS [Contact Person],bndAddress AS Address, " & _
                         " bndTelephone AS [Telephone No],bndMobileNo AS [Mobile No],bndFaxNo As [Fax No], bndEmail AS [Email], " & _
                         " bndWebsite AS Website,bndNotes As Notes,bndIsActive AS IsActive FROM Brand ORDER BY bndName "
            wf_Query_1008 = FinalQuery
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Me.Cursor = Cursors.Arrow
        End Try
    End Function

    ''' <summary>
    ''' Lists the Terms headings without ordering.
    ''' </summary>
    Private Function wf_Query_100701() As String
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim FinalQuery As String
            FinalQuery = " SELECT tcName AS [Name], tcIsActive AS [IsActive] From Terms "
            wf_Query_100701 = FinalQuery
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Me.Cursor = Cursors.Arrow
        End Try
    End Function

    ''' <summary>
    ''' Returns one row per TermsDetails entry, repeating its heading name; an entry whose tcID has
    ''' no match in Terms shows a Null Name.
    ''' </summary>
    Private Function wf_Query_100702() As String
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim FinalQuery As String
            FinalQuery = " SELECT tcName AS [Name], tdTerm AS [Terms] FROM TermsDetails LEFT JOIN Terms ON Terms.tcID=TermsDetails.tcID "
            wf_Query_100702 = FinalQuery
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Me.Cursor = Cursors.Arrow
        End Try
    End Function

    ''' <summary>
    ''' Returns all leads within the caller's employee/team scope and the optional date range,
    ''' sorted by lead number, with every lookup ID turned into its display name.
    ''' </summary>
    Private Function wf_Query_1101() As String
        Me.Cursor = Cursors.WaitCursor

        ' Declared As Object, so with Option Strict Off the BaseQuery, Add and GetQuery calls
        ' below are resolved at run time.
        Dim wobjWhereClause As Object
        Dim wstrFilter As String
        Dim wstrFinalQuery As Object

        wstrFilter = ""
        wobjWhereClause = New ClsConditionBuilder
        wstrFinalQuery = String.Empty

        Try
            ' Edition 5 chooses the scope by CallingFrm; any other edition filters by employee
            ' only, and only when wl_Title_empID is positive.
            If lg_Edition = 5 Then
                ' A CallingFrm value that matches no Case leaves wstrFilter empty, so no scope
                ' filter is applied.
                Select Case CallingFrm
                    ' Always filters by employee and adds the team unless TeamID is -1, e.g. empID
                    ' 12 with TeamID -1 gives " WHERE Enquiry.empID =12".
                    Case "My"
                        wstrFilter = " WHERE Enquiry.empID =" & wl_Title_empID & ""
                        If wl_Title_TeamID <> -1 Then
                            wstrFilter = wstrFilter & " AND Enquiry.tID =" & wl_Title_TeamID
                        End If
                    ' Builds the same conditions as "My"; only a trailing space differs.
                    Case "Coordinator"
                        wstrFilter = " WHERE Enquiry.empID =" & wl_Title_empID & ""
                        If wl_Title_TeamID <> -1 Then
                            wstrFilter = wstrFilter & " AND Enquiry.tID =" & wl_Title_TeamID & " "
                        End If
                    ' An employee ID of 0 means the whole team, e.g. TeamID 3 and empID 0 give "
                    ' WHERE Enquiry.tID =3"; any other empID adds the employee as well.
                    Case "Team"
                        If wl_Title_empID = 0 Then
                            wstrFilter = " WHERE Enquiry.tID =" & wl_Title_TeamID
                        Else
                            wstrFilter = " WHERE Enquiry.tID =" & wl_Title_TeamID
                            wstrFilter = wstrFilter & " AND Enquiry.empID=" & wl_Title_empID
                        End If
                    ' wstrFilter is still empty here, so the appends just build the clause. The
                    ' Else branch runs when both IDs are nonzero or both are zero, and in both
                    ' cases it filters on team and employee.
                    Case "Adhoc"
                        If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then
                            wstrFilter = wstrFilter & " WHERE Enquiry.empID=" & wl_Title_empID
                        ElseIf wl_Title_TeamID <> 0 And wl_Title_empID = 0 Then
                            wstrFilter = wstrFilter & " WHERE Enquiry.tID =" & wl_Title_TeamID
                        Else
                            wstrFilter = wstrFilter & " WHERE Enquiry.tID =" & wl_Title_TeamID
                            wstrFilter = wstrFilter & " AND Enquiry.empID=" & wl_Title_empID
                        End If
                    ' Both IDs at -1 means no filter. The empID = 0 test comes before the >= 0
                    ' test, so empID 0 gives a team-only filter. Pairs that match no branch, such
                    ' as TeamID -1 with empID 5, leave the filter empty.
                    Case "Organization"
                        If wl_Title_empID = -1 And wl_Title_TeamID = -1 Then
                            wstrFilter = ""
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID = 0 Then
                            wstrFilter = " WHERE Enquiry.tID =" & wl_Title_TeamID
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID >= 0 Then
                            wstrFilter = " WHERE Enquiry.tID =" & wl_Title_TeamID
                            wstrFilter = wstrFilter & " AND Enquiry.empID=" & wl_Title_empID
                        End If
                End Select
            Else
                ' Zero or negative employee IDs give no filter, so every lead is listed.
                If wl_Title_empID > 0 Then
                    wstrFilter = " WHERE Enquiry.empID= " & wl_Title_empID & " "
                End If
            End If

            ' Ten LEFT JOINs, nested one bracket level per join, keep every lead even when a
            ' lookup is missing. The usrChild table is joined six times under different aliases,
            ' so each lookup ID gets its own name column. ClsFieldParser returns SQL expressions
            ' for the time and date columns that are spliced into the select list. wstrFilter is
            ' appended straight after the last join, so it must start with WHERE or be empty.
            wstrFinalQuery = " SELECT Enquiry.enqID AS [Lead No], Enquiry.enqDate AS [Lead Date], " & _
                        " " + ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") + " AS [Lead Time], " & _
                             " Customer.cusName AS [Customer],Enquiry.enqName AS [Name], " & _
                             " Enquiry.enqContactPerson AS [Contact Person], Enquiry.enqAddress AS [Address]," & _
                             " Enquiry.enqTelephone as [Telephone No]," & _
                             " Enquiry.enqMoblie AS [Mobile No], " & _
                             " Enquiry.enqEmail AS [Email], Enquiry.enqWebsite AS [Website], " & _
                             "CustomerType.usrcName AS [Customer Type], Region.usrcName AS [Region], " & _
                             " Source.usrcName AS [Source], EnquiryType.usrcName AS [Lead Type], " & _
                             "Priority.usrcName AS [Priority], " & _
                             "Stage.usrcName AS [Lead Stage], " & _
                             " Enquiry.enqRefferredBy AS [Refferred By],Enquiry.enqAttendedBy AS [Attended By], " & _
                             "Enquiry.enqAmount AS [Amount], " & _
                             " Enquiry.enqNextFupDate AS [Next Followup Date],  " & _
                             " " + ClsFieldParser.FormatTimeField("enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":") + " AS [Next Followup Time], " & _
                             " Enquiry.enqNextFupRemarks AS [Last Followup Notes], " & _
                             " " + ClsFieldParser.FormatDateField("enqRemindOn", ClsFieldParser.dateformat.ddMMyyyy, "-") + " AS [Remind On], " & _
                             " Status.syscName AS [Closure], Enquiry.enqRemarks AS [Notes], " & _
                             " Enquiry.enqClosureDate AS [Tentative Closure], T1.tName AS [Team], Employee.empName AS [Assigned To]" & _
                             " FROM (((((((((Enquiry LEFT JOIN Employee ON Enquiry.empID = Employee.empID) " & _
                             " LEFT JOIN sysChild AS Status ON " & _
                             "Enquiry.enqStatus_syscID = Status.syscID) " & _
                             " LEFT JOIN usrChild AS EnquiryType ON " & _
                             "Enquiry.enqType_usrcID = EnquiryType.usrcID) " & _
                             " LEFT JOIN usrChild AS CustomerType ON " & _
                             "Enquiry.enqCustType_usrcID = CustomerType.usrcID) " & _
                             " LEFT JOIN usrChild AS Region ON " & _
                             "Enquiry.enqRegion_usrcID = Region.usrcID) " & _
                             " LEFT JOIN usrChild AS Source ON " & _
                             "Enquiry.enqSource_usrcID = Source.usrcID) " & _
                             " LEFT JOIN usrChild AS Stage ON " & _
                             "Enquiry.enqStage_usrcID = Stage.usrcID) " & _
                             " LEFT JOIN Customer ON " & _
                             "Enquiry.cusID = Customer.cusID) LEFT JOIN usrChild AS Priority ON " & _
                             "Enquiry.enqPriority_usrcID = Priority.usrcID) LEFT JOIN Team AS T1 ON " & _
                             "T1.tID = Enquiry.tID " & _
                             wstrFilter

            ' When a scope filter was built, the base query handed to the builder already contains
            ' it as a WHERE clause.
            wobjWhereClause.BaseQuery = wstrFinalQuery

            ' The checkbox states of the two pickers choose the date condition. From only gives
            ' enqDate >= from; both give an inclusive range; To only gives enqDate <= to; neither
            ' adds no date condition.
            If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                wobjWhereClause.Add("enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                                ClsConditionBuilder.DataType.DateType, dtpFromDate.Value)
            End If

            If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                wobjWhereClause.Add("enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                                ClsConditionBuilder.DataType.DateType, dtpFromDate.Value)
                wobjWhereClause.Add("enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
                                ClsConditionBuilder.DataType.DateType, dtpToDate.Value)
            End If

            If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                wobjWhereClause.Add("enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
                                ClsConditionBuilder.DataType.DateType, dtpToDate.Value)
            End If


            ' ORDER BY is appended after GetQuery so that the builder's conditions come before it
            ' in the SQL.
            wstrFinalQuery = wobjWhereClause.GetQuery
            wstrFinalQuery = wstrFinalQuery & " Order by EnqID ASC"

            wf_Query_1101 = wstrFinalQuery

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Me.Cursor = Cursors.Arrow
        End Try
    End Function

    ''' <summary>
    ''' Same lead listing as wf_Query_1101, but limited to rows whose enqStatus_syscID is 0 and
    ''' without any date range.
    ''' </summary>
    Private Function wf_Query_1102() As String
        Me.Cursor = Cursors.WaitCursor

        Dim wstrFilter As String
        Dim wobjWhereClause As Object
        Dim wstrFinalQuery As Object

        wstrFilter = ""
        wobjWhereClause = New ClsConditionBuilder
        wstrFinalQuery = String.Empty

        Try
            ' Same branching as wf_Query_1101, but each fragment starts with AND because the base
            ' query already ends with its own WHERE on status.
            If lg_Edition = 5 Then
                Select Case CallingFrm
                    Case "My"
                        wstrFilter = " AND Enquiry.empID =" & wl_Title_empID & ""
                        If wl_Title_TeamID <> -1 Then
                            wstrFilter = wstrFilter & " AND Enquiry.tID =" & wl_Title_TeamID
                        End If
                    Case "Coordinator"
                        wstrFilter = " AND Enquiry.empID =" & wl_Title_empID & ""
                        If wl_Title_TeamID <> -1 Then
                            wstrFilter = wstrFilter & " AND Enquiry.tID =" & wl_Title_TeamID & " "
                        End If
                    Case "Team"
                        If wl_Title_empID = 0 Then
                            wstrFilter = " AND Enquiry.tID =" & wl_Title_TeamID
                        Else
                            wstrFilter = " AND Enquiry.tID =" & wl_Title_TeamID
                            wstrFilter = wstrFilter & " AND Enquiry.empID=" & wl_Title_empID
                        End If
                    Case "Adhoc"
                        If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then
                            wstrFilter = wstrFilter & " AND Enquiry.empID=" & wl_Title_empID
                        ElseIf wl_Title_TeamID <> 0 And wl_Title_empID = 0 Then
                            wstrFilter = wstrFilter & " AND Enquiry.tID =" & wl_Title_TeamID
                        Else
                            wstrFilter = wstrFilter & " AND Enquiry.tID =" & wl_Title_TeamID
                            wstrFilter = wstrFilter & " AND Enquiry.empID=" & wl_Title_empID
                        End If
                    Case "Organization"
                        If wl_Title_empID = -1 And wl_Title_TeamID = -1 Then
                            wstrFilter = ""
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID = 0 Then
                            wstrFilter = " AND Enquiry.tID =" & wl_Title_TeamID
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID >= 0 Then
                            wstrFilter = " AND Enquiry.tID =" & wl_Title_TeamID
                            wstrFilter = wstrFilter & " AND Enquiry.empID=" & wl_Title_empID
                        End If
                End Select
            Else
                If wl_Title_empID > 0 Then
                    wstrFilter = " AND Enquiry.empID= " & wl_Title_empID & " "
                End If
            End If

            ' Uses the same select list and ten-join structure as wf_Query_1101.
            wstrFinalQuery = "SELECT Enquiry.enqID AS [Lead No], Enquiry.enqDate AS [Lead Date], " & _
                        " " + ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") + " AS [Lead Time], " & _
                             " Customer.cusName AS [Customer], Enquiry.enqName AS [Name], " & _
                             " Enquiry.enqContactPerson AS [Contact Person], Enquiry.enqAddress AS [Address]," & _
                             " Enquiry.enqTelephone as [Telephone No]," & _
                             " Enquiry.enqMoblie AS [Mobile No], " & _
                             " Enquiry.enqEmail AS [Email], Enquiry.enqWebsite AS [Website], " & _
                             "CustomerType.usrcName AS [Customer Type], Region.usrcName AS [Region], " & _
                             " Source.usrcName AS [Source], " & _
                             " EnquiryType.usrcName AS [Lead Type], " & _
                             "Priority.usrcName AS [Priority], " & _
                             "Stage.usrcName AS [Lead Stage], " & _
                             " Enquiry.enqRefferredBy AS [Refferred By]," & _
                             "Enquiry.enqAttendedBy AS [Attended By], " & _
                             "Enquiry.enqAmount AS [Amount], " & _
                             " Enquiry.enqNextFupDate AS [Next Followup Date], " & _
                             " " + ClsFieldParser.FormatTimeField("enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":") + " AS [Next Followup Time]," & _
                             " Enquiry.enqNextFupRemarks AS [Last Followup Notes], " & _
                             " " + ClsFieldParser.FormatDateField("enqRemindOn", ClsFieldParser.dateformat.ddMMyyyy, "-") + " AS [Remind On], " & _
                             " Status.syscName AS [Closure], Enquiry.enqRemarks AS [Notes], " & _
                             " Enquiry.enqClosureDate AS [Tentative Closure], T1.tName AS [Team], Employee.empName AS [Assigned To]" & _
                             " FROM (((((((((Enquiry LEFT JOIN Employee ON Enquiry.empID = Employee.empID) " & _
                             " LEFT JOIN sysChild AS Status ON " & _
                             "Enquiry.enqStatus_syscID = Status.syscID) " & _
                             " LEFT JOIN usrChild AS EnquiryType ON " & _
                             "Enquiry.enqType_usrcID = EnquiryType.usrcID) " & _
                             " LEFT JOIN usrChild AS CustomerType ON " & _
                             "Enquiry.enqCustType_usrcID = CustomerType.usrcID) " & _
                             " LEFT JOIN usrChild AS Region ON " & _
                             "Enquiry.enqRegion_usrcID = Region.usrcID) " & _
                             " LEFT JOIN usrChild AS Source ON " & _
                             "Enquiry.enqSource_usrcID = Source.usrcID) " & _
                             " LEFT JOIN usrChild AS Stage ON " & _
                             "Enquiry.enqStage_usrcID = Stage.usrcID) " & _
                             " LEFT JOIN Customer ON " & _
                             "Enquiry.cusID = Customer.cusID) LEFT JOIN usrChild AS Priority ON " & _
                             "Enquiry.enqPriority_usrcID = Priority.usrcID)  LEFT JOIN Team AS T1 ON " & _
                             "T1.tID = Enquiry.tID " & _
                             " WHERE Enquiry.enqStatus_syscID = 0 " & _
                             wstrFilter

            ' The status condition plus any scope filter is the whole WHERE clause; the date
            ' pickers are not read here, and results are sorted by lead number ascending.
            wstrFinalQuery = wstrFinalQuery & " Order by EnqID ASC"
            wf_Query_1102 = wstrFinalQuery

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Me.Cursor = Cursors.Arrow
        End Try
    End Function
End Class
