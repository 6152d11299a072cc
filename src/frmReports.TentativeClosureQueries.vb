' Two private form methods build SQL text for lead reports, each listing open leads
' (enqStatus_syscID = 0, empID > 0) with their customer, lookup names, team and assignee.
' wf_Query_1401 keeps leads that have a tentative closure date and can limit that date to the
' picker range, while wf_Query_1402 keeps leads that have none. Both read form-level state:
' lg_Edition, CallingFrm, wl_Title_empID and wl_Title_TeamID decide an extra empID/tID filter that
' is appended to the WHERE clause. The text then goes to ClsConditionBuilder as BaseQuery,
' GetQuery returns the combined query, and "Order by EnqID ASC" is appended last.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports VB = Microsoft.VisualBasic
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Excel = Microsoft.Office.Interop.Excel
Partial Public Class frmReports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the query for open leads with a tentative closure date, or Nothing if an exception
    ''' is caught, because the Catch path has no Return.
    ''' </summary>
    Private Function wf_Query_1401() As String
        Me.Cursor = Cursors.WaitCursor
        ' Declared As Object, so BaseQuery, Add and GetQuery are resolved at run time and a
        ' misspelt member fails only when it is called.
        Dim lcls_ConditionBuilder As Object
        Dim lstr_title_condition As String = ""
        lcls_ConditionBuilder = New ClsConditionBuilder
        Dim lstr_Query As Object = String.Empty

        Try
            ' Edition 5 picks its filter by CallingFrm, and a CallingFrm matching no Case leaves
            ' the filter empty. Other editions filter only by employee, and only when the id is
            ' positive.
            If lg_Edition = 5 Then

                Select Case CallingFrm
                    Case ("My")

                        ' "My" always restricts to the employee and adds the team unless it is -1;
                        ' empID 7 with team 3 gives " AND Enquiry.empID =7 AND Enquiry.tID =3".
                        lstr_title_condition = " AND Enquiry.empID =" & CStr(wl_Title_empID)
                        If wl_Title_TeamID <> -1 Then
                            lstr_title_condition = lstr_title_condition & " AND Enquiry.tID =" & CStr(wl_Title_TeamID)
                        End If


                    ' Builds the same filter as "My".
                    Case "Coordinator"
                        lstr_title_condition = " AND Enquiry.empID =" & CStr(wl_Title_empID)
                        If wl_Title_TeamID <> -1 Then
                            lstr_title_condition = lstr_title_condition & " AND Enquiry.tID =" & CStr(wl_Title_TeamID)
                        End If


                    ' Always restricts to the team, and an empID of 0 means the whole team rather
                    ' than one member.
                    Case "Team"
                        If wl_Title_empID = 0 Then
                            lstr_title_condition = " AND Enquiry.tID =" & CStr(wl_Title_TeamID)
                        Else
                            lstr_title_condition = " AND Enquiry.tID =" & CStr(wl_Title_TeamID)
                            lstr_title_condition = lstr_title_condition & " AND Enquiry.empID=" & CStr(wl_Title_empID)
                        End If


                    Case "Adhoc"

                        ' A single non-zero id filters on that id alone. The Else also catches
                        ' both ids being zero, which yields " AND Enquiry.tID =0 AND
                        ' Enquiry.empID=0".
                        If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then
                            lstr_title_condition = lstr_title_condition & " AND Enquiry.empID=" & CStr(wl_Title_empID)
                        ElseIf wl_Title_TeamID <> 0 And wl_Title_empID = 0 Then
                            lstr_title_condition = lstr_title_condition & " AND Enquiry.tID =" & CStr(wl_Title_TeamID)
                        Else
                            lstr_title_condition = lstr_title_condition & " AND Enquiry.tID =" & CStr(wl_Title_TeamID)
                            lstr_title_condition = lstr_title_condition & " AND Enquiry.empID=" & CStr(wl_Title_empID)
                        End If


                    Case "Organization"
                        ' -1 for both ids means no restriction. Because empID 0 is taken by the
                        ' second branch, the third branch in practice handles a positive employee.
                        ' Combinations such as team -1 with employee 5 match no branch and leave
                        ' the filter empty.
                        If (wl_Title_empID = -1) And (wl_Title_TeamID = -1) Then
                            lstr_title_condition = ""
                        ElseIf (wl_Title_TeamID >= 0) And (wl_Title_empID = 0) Then
                            lstr_title_condition = " AND Enquiry.tID =" & CStr(wl_Title_TeamID)
                        ElseIf (wl_Title_TeamID >= 0) And (wl_Title_empID >= 0) Then
                            lstr_title_condition = " AND Enquiry.tID =" & CStr(wl_Title_TeamID)
                            lstr_title_condition = lstr_title_condition & " AND Enquiry.empID=" & CStr(wl_Title_empID)
                        End If
                End Select
            Else
                If wl_Title_empID > 0 Then
                    ' The value is concatenated directly and padded with spaces, so the filter
                    ' reads " AND Enquiry.empID= 5 " for id 5.
                    lstr_title_condition = " AND Enquiry.empID= " & wl_Title_empID & " "
                End If
            End If

            ' The WHERE clause already has conditions, so every title filter begins with AND and
            ' is simply appended. The joins are nested in nine pairs of parentheses, the form
            ' Access/Jet SQL needs for multiple joins, and the Team join after the last pair needs
            ' none. LEFT JOINs keep leads whose lookup ids have no match, showing those columns as
            ' null.
            lstr_Query = "SELECT Enquiry.enqID AS [Lead No], Enquiry.enqDate AS [Lead Date],   " _
              & "" & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Lead Time],  Customer.cusName AS [Customer], Enquiry.enqName AS [Name], " _
              & " Enquiry.enqContactPerson AS [Contact Person], Enquiry.enqAddress AS [Address], Enquiry.enqTelephone as [Telephone No], Enquiry.enqMoblie AS [Mobile No], " _
              & " Enquiry.enqEmail AS [Email], Enquiry.enqWebsite AS [Website], CustomerType.usrcName AS [Customer Type], Region.usrcName AS [Region],  Source.usrcName AS [Source], " _
              & " EnquiryType.usrcName AS [Lead Type],Priority.usrcName AS [Priority],  Stage.usrcName AS [Lead Stage], Enquiry.enqRefferredBy AS [Refferred By],Enquiry.enqAttendedBy AS [Attended By]," _
              & " Enquiry.enqAmount AS [Amount], Enquiry.enqNextFupDate AS [Next Followup Date]," _
              & "  " & ClsFieldParser.FormatTimeField("enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Next Followup Time], Enquiry.enqNextFupRemarks AS [Last Followup Notes],  " _
              & "" & ClsFieldParser.FormatDateField("enqRemindOn", ClsFieldParser.dateformat.ddMMyyyy, "-") & " AS [Remind On],  Status.syscName AS [Closure], Enquiry.enqRemarks AS [Notes], " _
              & " Enquiry.enqClosureDate AS [Tentative Closure],T1.tName AS [Team],Employee.empName AS [Assigned To]  FROM (((((((((Enquiry" _
              & " LEFT JOIN Employee ON Enquiry.empID = Employee.empID) " _
              & " LEFT JOIN sysChild AS Status ON Enquiry.enqStatus_syscID = Status.syscID) " _
              & " LEFT JOIN usrChild AS EnquiryType ON Enquiry.enqType_usrcID = EnquiryType.usrcID) " _
              & " LEFT JOIN usrChild AS CustomerType ON Enquiry.enqCustType_usrcID = CustomerType.usrcID) " _
              & " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) " _
              & " LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID) " _
              & " LEFT JOIN usrChild AS Stage ON Enquiry.enqStage_usrcID = Stage.usrcID) " _
              & " LEFT JOIN Customer ON Enquiry.cusID = Customer.cusID)" _
              & " LEFT JOIN usrChild AS Priority ON Enquiry.enqPriority_usrcID = Priority.usrcID) " _
              & " LEFT JOIN Team AS T1 ON T1.tID = Enquiry.tID " _
              & " WHERE Enquiry.enqStatus_syscID = 0 AND Enquiry.empID >0 AND Enquiry.enqClosureDate IS NOT NULL " _
              & lstr_title_condition

            ' The date conditions are added only after BaseQuery is set, so GetQuery can combine
            ' them with the finished base text.
            lcls_ConditionBuilder.BaseQuery = lstr_Query
            ' The three checks cover every picker state but one: with both unchecked, no
            ' closure-date bound is added. From checked on the 1st and To on the 31st adds
            ' enqClosureDate >= the 1st and <= the 31st.
            If (dtpFromDate.Checked = True And dtpToDate.Checked = False) Then
                lcls_ConditionBuilder.Add("enqClosureDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value)
            End If

            ' Both bounds are added on the same column, so the range is the intersection of the
            ' two conditions.
            If (dtpFromDate.Checked = True And dtpToDate.Checked = True) Then
                lcls_ConditionBuilder.Add("enqClosureDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value)
                lcls_ConditionBuilder.Add("enqClosureDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value)
            End If
            If (dtpFromDate.Checked = False And dtpToDate.Checked = True) Then
                lcls_ConditionBuilder.Add("enqClosureDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value)
            End If
            ' GetQuery returns the base text plus any added conditions. The result is still held
            ' in the Object variable and converted to String on Return.
            lstr_Query = lcls_ConditionBuilder.GetQuery
            ' Ordering is appended after GetQuery so that any date conditions land inside the
            ' WHERE clause rather than after ORDER BY.
            lstr_Query = lstr_Query & " Order by EnqID ASC"
            Return lstr_Query
        Catch ex As Exception
            ' The message is shown and control falls through to the cursor reset, so the function
            ' ends without a query.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' Reached only after an exception, since the Try block returns before this line on
        ' success.
        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Returns the query for open assigned leads that have no tentative closure date, or Nothing if
    ''' an exception is caught.
    ''' </summary>
    Private Function wf_Query_1402() As String
        Me.Cursor = Cursors.WaitCursor
        Dim lcls_ConditionBuilder As Object
        Dim lstr_title_condition As String = ""
        lcls_ConditionBuilder = New ClsConditionBuilder
        Dim lstr_Query As Object = String.Empty
        Try
            ' Produces the same title filter as wf_Query_1401 for every CallingFrm and edition, so
            ' a change to one filter block needs the same change in the other.
            If lg_Edition = 5 Then
                Select Case CallingFrm
                    Case ("My")
                        lstr_title_condition = " AND Enquiry.empID =" & CStr(wl_Title_empID)
                        If wl_Title_TeamID <> -1 Then
                            lstr_title_condition = lstr_title_condition & " AND Enquiry.tID =" & CStr(wl_Title_TeamID)
                        End If
                    Case "Coordinator"
                        lstr_title_condition = " AND Enquiry.empID =" & CStr(wl_Title_empID)
                        If wl_Title_TeamID <> -1 Then
                            lstr_title_condition = lstr_title_condition & " AND Enquiry.tID =" & CStr(wl_Title_TeamID)
                        End If
                    Case "Team"
                        If wl_Title_empID = 0 Then
                            lstr_title_condition = " AND Enquiry.tID =" & CStr(wl_Title_TeamID)
                        Else
                            lstr_title_condition = " AND Enquiry.tID =" & CStr(wl_Title_TeamID)
                            lstr_title_condition = lstr_title_condition & " AND Enquiry.empID=" & CStr(wl_Title_empID)
                        End If
                    Case "Adhoc"
                        If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then
                            lstr_title_condition = lstr_title_condition & " AND Enquiry.empID=" & CStr(wl_Title_empID)
                        ElseIf wl_Title_TeamID <> 0 And wl_Title_empID = 0 Then
                            lstr_title_condition = lstr_title_condition & " AND Enquiry.tID =" & CStr(wl_Title_TeamID)
                        Else
                            lstr_title_condition = lstr_title_condition & " AND Enquiry.tID =" & CStr(wl_Title_TeamID)
                            lstr_title_condition = lstr_title_condition & " AND Enquiry.empID=" & CStr(wl_Title_empID)
                        End If
                    Case "Organization"
                        If (wl_Title_empID = -1) And (wl_Title_TeamID = -1) Then
                            lstr_title_condition = ""
                        ElseIf (wl_Title_TeamID >= 0) And (wl_Title_empID = 0) Then
                            lstr_title_condition = " AND Enquiry.tID =" & CStr(wl_Title_TeamID)
                        ElseIf (wl_Title_TeamID >= 0) And (wl_Title_empID >= 0) Then
                            lstr_title_condition = " AND Enquiry.tID =" & CStr(wl_Title_TeamID)
                            lstr_title_condition = lstr_title_condition & " AND Enquiry.empID=" & CStr(wl_Title_empID)
                        End If
                End Select
            Else
                If wl_Title_empID > 0 Then
                    lstr_title_condition = " AND Enquiry.empID= " & wl_Title_empID & " "
                End If
            End If
            ' Differs from wf_Query_1401 only in its WHERE clause, which requires enqClosureDate
            ' IS NULL. The select list and join nesting are otherwise the same.
            lstr_Query = "SELECT Enquiry.enqID AS [Lead No], Enquiry.enqDate AS [Lead Date],  " _
              & "" & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Lead Time],  Customer.cusName AS [Customer], Enquiry.enqName AS [Name], " _
              & " Enquiry.enqContactPerson AS [Contact Person], Enquiry.enqAddress AS [Address], Enquiry.enqTelephone as [Telephone No], Enquiry.enqMoblie AS [Mobile No], " _
              & " Enquiry.enqEmail AS [Email], Enquiry.enqWebsite AS [Website], CustomerType.usrcName AS [Customer Type], Region.usrcName AS [Region],  Source.usrcName AS [Source]," _
              & " EnquiryType.usrcName AS [Lead Type], Priority.usrcName AS [Priority],Stage.usrcName AS [Lead Stage],  Enquiry.enqRefferredBy AS [Refferred By],Enquiry.enqAttendedBy AS [Attended By]," _
              & " Enquiry.enqAmount AS [Amount],  Enquiry.enqNextFupDate AS [Next Followup Date]," _
              & "  " & ClsFieldParser.FormatTimeField("enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Next Followup Time], Enquiry.enqNextFupRemarks AS [Last Followup Notes], " _
              & " " & ClsFieldParser.FormatDateField("enqRemindOn", ClsFieldParser.dateformat.ddMMyyyy, "-") & " AS [Remind On],  Status.syscName AS [Closure], Enquiry.enqRemarks AS [Notes], " _
              & " Enquiry.enqClosureDate AS [Tentative Closure], T1.tName AS [Team],Employee.empName AS [Assigned To] " _
              & "FROM (((((((((Enquiry LEFT JOIN Employee ON Enquiry.empID = Employee.empID) " _
              & " LEFT JOIN sysChild AS Status ON Enquiry.enqStatus_syscID = Status.syscID) " _
              & " LEFT JOIN usrChild AS EnquiryType ON Enquiry.enqType_usrcID = EnquiryType.usrcID) " _
              & " LEFT JOIN usrChild AS CustomerType ON Enquiry.enqCustType_usrcID = CustomerType.usrcID) " _
              & " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) " _
              & " LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID) " _
              & " LEFT JOIN usrChild AS Stage ON Enquiry.enqStage_usrcID = Stage.usrcID) " _
              & " LEFT JOIN Customer ON Enquiry.cusID = Customer.cusID)" _
              & " LEFT JOIN usrChild AS Priority ON Enquiry.enqPriority_usrcID = Priority.usrcID) " _
              & " LEFT JOIN Team AS T1 ON T1.tID = Enquiry.tID " _
              & " WHERE Enquiry.enqStatus_syscID = 0 AND Enquiry.enqClosureDate IS NULL AND Enquiry.empID >0 " _
              & lstr_title_condition
            ' No date conditions are added, because the rows have no closure date to compare; the
            ' From/To pickers therefore have no effect on this report.
            lcls_ConditionBuilder.BaseQuery = lstr_Query
            lstr_Query = lcls_ConditionBuilder.GetQuery
            ' Ordering by EnqID matches wf_Query_1401, so both reports list leads in the same
            ' sequence.
            lstr_Query = lstr_Query & " Order by EnqID ASC"
            Return lstr_Query
        Catch ex As Exception
            ' As in wf_Query_1401, an exception shows its message and the function then returns
            ' Nothing.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' Reached only when an exception was caught, because the successful path returns first.
        Me.Cursor = Cursors.Arrow
    End Function

End Class
