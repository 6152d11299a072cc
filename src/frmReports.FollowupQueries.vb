' Builds the SQL text for three reports on this form: open leads whose next follow-up is due or
' unset, open leads with no follow-up date, and lead attachments. Each query method first turns
' the form-level scope values (lg_Edition, CallingFrm, wl_Title_empID, wl_Title_TeamID) into a
' filter fragment in ls_SQL. It then appends that fragment to a fixed SELECT, passes the result
' through ClsConditionBuilder to add any further conditions, and appends the sort order. On
' success each method returns the SQL string. If anything throws, it shows a message box, resets
' the cursor and returns Nothing.
Partial Public Class frmReports
    Inherits System.Windows.Forms.Form

#Region "Query Function"

    ''' <summary>
    ''' Returns SQL for open leads whose next follow-up falls on or before today or has never been
    ''' set, earliest follow-up first. The fixed WHERE keeps only rows with enqStatus_syscID=0 and
    ''' an assigned employee (empID &gt; 0), and ls_SQL narrows that further to the selected
    ''' employee or team.
    ''' </summary>
    Private Function wf_Query_1202() As String
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim ls_SQL As String = ""
        ' Declared As Object, so BaseQuery and GetQuery are late-bound; that is why FinalQuery is
        ' also an Object and is converted with CStr before it is returned.
        Dim lObj_ConditionBuilder As Object = New ClsConditionBuilder
        Dim FinalQuery As Object = String.Empty
        Dim wl_Query_1202 As String
        Dim lObj_NextFollowupCondition As New ClsConditionBuilder
        Try
            ' Only edition 5 distinguishes the calling form; other editions use the single
            ' employee test in the Else branch. Every fragment starts with " AND " because it is
            ' appended after the base query's own WHERE clause.
            If lg_Edition = 5 Then
                ' A CallingFrm value that matches no Case leaves ls_SQL empty, so only the base
                ' WHERE applies.
                Select Case CallingFrm
                    ' The employee filter is always added here, while a team ID of -1 means "all
                    ' teams" and adds no team test; "Coordinator" below builds the same fragment.
                    Case "My"
                        ' Logged as Employee
                        ls_SQL = " AND Enquiry.empID =" & wl_Title_empID

                        ' Which Team
                        If wl_Title_TeamID <> -1 Then
                            ls_SQL &= " AND Enquiry.tID =" & wl_Title_TeamID
                        End If

                    Case "Coordinator"
                        'LOGGED as Team Role
                        ls_SQL = " AND Enquiry.empID =" & wl_Title_empID

                        ' Which Team
                        If wl_Title_TeamID <> -1 Then
                            ls_SQL &= " AND Enquiry.tID =" & wl_Title_TeamID
                        End If

                    Case "Team"
                        ' An employee ID of 0 means all employees of the team. For example, team 3
                        ' and employee 7 give " AND Enquiry.tID =3 AND Enquiry.empID=7".
                        If wl_Title_empID = 0 Then
                            'Followed By All Employees and Team All Teams
                            ls_SQL = " AND Enquiry.tID =" & wl_Title_TeamID
                        Else
                            'Followd By Specific Employee and Team All Teams
                            ls_SQL = " AND Enquiry.tID =" & wl_Title_TeamID
                            ls_SQL &= " AND Enquiry.empID=" & wl_Title_empID
                        End If

                    Case "Adhoc"
                        ' 0 means "not chosen" for either ID. When both are 0 or both are
                        ' non-zero, the Else branch applies, so team 0 with employee 0 yields "tID
                        ' =0 AND empID=0". Using &= on the empty ls_SQL gives the same result as
                        ' =.
                        If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then
                            ls_SQL &= " AND Enquiry.empID=" & wl_Title_empID

                        ElseIf wl_Title_empID = 0 And wl_Title_TeamID <> 0 Then
                            ls_SQL &= " AND Enquiry.tID =" & wl_Title_TeamID
                        Else
                            ls_SQL &= " AND Enquiry.tID =" & wl_Title_TeamID
                            ls_SQL &= " AND Enquiry.empID=" & wl_Title_empID
                        End If

                    Case "Organization"
                        ' -1 for both IDs removes all scope filtering. The third branch is reached
                        ' only with a positive employee ID, because 0 was handled above. Any other
                        ' pair, such as team -1 with employee 5, matches no branch and leaves
                        ' ls_SQL empty.
                        If wl_Title_empID = -1 And wl_Title_TeamID = -1 Then
                            ls_SQL = ""
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID = 0 Then
                            ls_SQL = " AND Enquiry.tID =" & wl_Title_TeamID
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID >= 0 Then
                            ls_SQL = " AND Enquiry.tID =" & wl_Title_TeamID
                            ls_SQL &= " AND Enquiry.empID=" & wl_Title_empID
                        End If

                End Select

            Else
                ' The filter is added only for a positive employee ID, so 0 or a negative value
                ' lists every employee's leads that pass the base WHERE.
                If wl_Title_empID > 0 Then
                    ls_SQL = " AND Enquiry.empID= " & wl_Title_empID & " "
                End If
            End If
            'Query created as per selected value from Title Bar.     
            FinalQuery = "SELECT Enquiry.enqID AS [Lead No], Enquiry.enqDate AS [Lead Date], " _
                  & " " & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Lead Time], " _
                  & " Customer.cusName AS [Customer],Enquiry.enqName AS [Name], " _
                  & " Enquiry.enqContactPerson AS [Contact Person], Enquiry.enqAddress AS [Address], Enquiry.enqTelephone as [Telephone No], Enquiry.enqMoblie AS [Mobile No], " _
                  & " Enquiry.enqEmail AS [Email], Enquiry.enqWebsite AS [Website], CustomerType.usrcName AS [Customer Type], Region.usrcName AS [Region], " _
                  & "  Source.usrcName AS [Source],EnquiryType.usrcName AS [Lead Type], Priority.usrcName AS [Priority], Stage.usrcName as [Lead Stage],Enquiry.enqRefferredBy AS [Refferred By], Enquiry.enqAmount AS [Amount], Enquiry.enqNextFupRemarks AS [Last Followup Notes], Enquiry.enqNextFupDate AS [Next Followup Date], " _
                  & " " & ClsFieldParser.FormatTimeField("enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Next Followup Time]," _
                  & " " & ClsFieldParser.FormatDateField("enqRemindOn", ClsFieldParser.dateformat.ddMMyyyy, "-") & " AS [Remind On], " _
                  & " Enquiry.enqRemarks AS [Notes], Enquiry.enqClosureDate AS [Tentative Closure], T1.tName AS [Team], Employee.empName AS [Followed By]  " _
                  & "FROM (((((((((Enquiry LEFT JOIN Employee ON Enquiry.empID = Employee.empID)  " _
                  & "LEFT JOIN sysChild AS Status ON Enquiry.enqStatus_syscID = Status.syscID)  " _
                  & "LEFT JOIN usrChild AS EnquiryType ON Enquiry.enqType_usrcID = EnquiryType.usrcID)  " _
                  & "LEFT JOIN usrChild AS CustomerType ON Enquiry.enqCustType_usrcID = CustomerType.usrcID)  " _
                  & "LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID)  " _
                  & "LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID)  " _
                  & "LEFT JOIN usrChild AS Stage ON Enquiry.enqStage_usrcID = Stage.usrcID)  " _
                  & "LEFT JOIN Customer ON Enquiry.cusID = Customer.cusID) " _
                  & "LEFT JOIN usrChild AS Priority ON Enquiry.enqPriority_usrcID = Priority.usrcID) " _
                  & "LEFT JOIN Team AS T1 ON T1.tID = Enquiry.tID " _
                 & " WHERE Enquiry.enqStatus_syscID=0 AND Enquiry.empID >0 " & ls_SQL
            ' No conditions are added to lObj_ConditionBuilder, so the query it returns is built from the base
            ' query alone.
            lObj_ConditionBuilder.BaseQuery = FinalQuery
            ' Called with no conditions added, so FinalQuery here is still the base query plus
            ' ls_SQL.
            FinalQuery = lObj_ConditionBuilder.GetQuery
            ' This date test is built in a separate builder that has no base query, because its
            ' text is embedded below as a bare condition rather than appended as a new clause.
            ' Comparing against Now.Date (today at midnight) makes a follow-up dated today qualify
            ' and one dated tomorrow fail.
            lObj_NextFollowupCondition.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, Now.Date, Nothing, True)
            wl_Query_1202 = lObj_NextFollowupCondition.GetQuery
            ' The parentheses keep the OR confined to the date test. Without them, "... AND scope
            ' AND date Or Is Null" would group as "(all other conditions) OR Is Null", returning
            ' never-scheduled leads of any status, employee or team.
            wl_Query_1202 = " AND (" & wl_Query_1202 & " Or Enquiry.enqNextFupDate Is Null) "

            ' ORDER BY must come after every condition, so it is appended only once the follow-up
            ' test is in place.
            FinalQuery = FinalQuery & wl_Query_1202 & " ORDER BY Enquiry.enqNextFupDate ASC"
            Return CStr(FinalQuery)

        Catch ex As Exception
            ' After the message, control falls through to the cursor reset and the Nothing return
            ' below.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
        ' Reached only when an exception was caught; Nothing tells the caller that no query was
        ' built.
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns SQL for open, assigned leads that have no next follow-up date at all. The scope
    ''' fragment is built exactly as in wf_Query_1202, and the column list omits the follow-up
    ''' notes, date, time and reminder fields.
    ''' </summary>
    Private Function wf_Query_1203() As String
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim ls_SQL As String = ""
        Dim lObj_ConditionBuilder As Object = New ClsConditionBuilder
        Dim FinalQuery As Object = String.Empty
        Dim wl_Query_1203 As String
        Dim lObj_NextFollowupCondition As New ClsConditionBuilder
        Try
            ' These branches produce the same conditions as wf_Query_1202. The trailing spaces on
            ' some fragments, and the single space for the Organization -1/-1 case, do not change
            ' the resulting SQL.
            If lg_Edition = 5 Then
                Select Case CallingFrm
                    Case "My"
                        ' Logged as Employee
                        ls_SQL = " AND Enquiry.empID =" & wl_Title_empID

                        ' Which Team
                        If wl_Title_TeamID <> -1 Then
                            ls_SQL &= " AND Enquiry.tID =" & wl_Title_TeamID
                        End If
                    Case "Coordinator"
                        'LOGGED as Team Role
                        ls_SQL = " AND Enquiry.empID =" & wl_Title_empID & " "

                        ' Which Team
                        If wl_Title_TeamID <> -1 Then
                            ls_SQL &= " AND Enquiry.tID =" & wl_Title_TeamID
                        End If

                    Case "Team"
                        ' A 0 employee ID selects the whole team, and any other value adds the
                        ' employee test after the team test.
                        If wl_Title_empID = 0 Then
                            'Followed By All Employees and Team All Teams
                            ls_SQL = " AND Enquiry.tID =" & wl_Title_TeamID & " "
                        Else
                            'Followd By Specific Employee and Team All Teams
                            ls_SQL = " AND Enquiry.tID =" & wl_Title_TeamID
                            ls_SQL &= " AND Enquiry.empID=" & wl_Title_empID & " "
                        End If

                    ' The Else branch also catches both IDs being 0, producing "tID =0 AND
                    ' empID=0".
                    Case "Adhoc"
                        If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then
                            ls_SQL &= " AND Enquiry.empID=" & wl_Title_empID

                        ElseIf wl_Title_empID = 0 And wl_Title_TeamID <> 0 Then
                            ls_SQL &= " AND Enquiry.tID =" & wl_Title_TeamID
                        Else
                            ls_SQL &= " AND Enquiry.tID =" & wl_Title_TeamID
                            ls_SQL &= " AND Enquiry.empID=" & wl_Title_empID
                        End If

                    Case "Organization"
                        ' Unmatched pairs, such as team -1 with a positive employee, keep ls_SQL
                        ' at its initial empty value.
                        If wl_Title_empID = -1 And wl_Title_TeamID = -1 Then
                            ls_SQL = " "
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID = 0 Then
                            ls_SQL = " AND Enquiry.tID =" & wl_Title_TeamID & " "
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID >= 0 Then
                            ls_SQL = " AND Enquiry.tID =" & wl_Title_TeamID
                            ls_SQL &= " AND Enquiry.empID=" & wl_Title_empID & " "
                        End If

                End Select
            Else
                If wl_Title_empID > 0 Then
                    ls_SQL = " AND Enquiry.empID= " & wl_Title_empID & " "
                End If
            End If
            'Query created as per selected value from Title Bar. 
            FinalQuery = "SELECT Enquiry.enqID AS [Lead No], Enquiry.enqDate AS [Lead Date], " _
                  & " " & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Lead Time], " _
                  & " Customer.cusName AS [Customer],Enquiry.enqName AS [Name], " _
                  & " Enquiry.enqContactPerson AS [Contact Person], Enquiry.enqAddress AS [Address], Enquiry.enqTelephone as [Telephone No], Enquiry.enqMoblie AS [Mobile No], " _
                  & " Enquiry.enqEmail AS [Email], Enquiry.enqWebsite AS [Website], CustomerType.usrcName AS [Customer Type], Region.usrcName AS [Region], " _
                  & " Source.usrcName AS [Source], EnquiryType.usrcName AS [Lead Type], Priority.usrcName AS [Priority], Stage.usrcName as [Lead Stage], Enquiry.enqRefferredBy AS [Refferred By], Enquiry.enqAmount AS [Amount], " _
                  & " Enquiry.enqRemarks AS [Notes], " _
                  & " Enquiry.enqClosureDate AS [Tentative Closure],T1.tName AS [Team], Employee.empName AS [Followed By] " _
                  & "FROM (((((((((Enquiry LEFT JOIN Employee ON Enquiry.empID = Employee.empID)  " _
                  & "LEFT JOIN sysChild AS Status ON Enquiry.enqStatus_syscID = Status.syscID)  " _
                  & "LEFT JOIN usrChild AS EnquiryType ON Enquiry.enqType_usrcID = EnquiryType.usrcID)  " _
                  & "LEFT JOIN usrChild AS CustomerType ON Enquiry.enqCustType_usrcID = CustomerType.usrcID)  " _
                  & "LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID)  " _
                  & "LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID)  " _
                  & "LEFT JOIN usrChild AS Stage ON Enquiry.enqStage_usrcID = Stage.usrcID)  " _
                  & "LEFT JOIN Customer ON Enquiry.cusID = Customer.cusID) " _
                  & "LEFT JOIN usrChild AS Priority ON Enquiry.enqPriority_usrcID = Priority.usrcID) " _
                  & "LEFT JOIN Team AS T1 ON T1.tID = Enquiry.tID " _
                  & " WHERE Enquiry.enqStatus_syscID=0 AND Enquiry.enqNextFupDate Is Null AND Enquiry.empID >0 " & ls_SQL
            ' lObj_ConditionBuilder gets no conditions, so the base query with ls_SQL comes back as built.
            lObj_ConditionBuilder.BaseQuery = FinalQuery
            FinalQuery = lObj_ConditionBuilder.GetQuery

            ' No date condition is added here, since the Is Null test already sits in the base
            ' WHERE clause.
            FinalQuery = FinalQuery & " ORDER BY Enquiry.enqNextFupDate ASC"
            Return CStr(FinalQuery)

        Catch ex As Exception
            ' The error is reported and execution continues to the cursor reset and the Nothing
            ' return.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns SQL listing lead attachments with the lead name, document type, team and the lead's
    ''' employee. Rows are filtered by the same scope rules as the other queries plus an optional
    ''' attachment-date range, and the highest lead number comes first.
    ''' </summary>
    Private Function wf_Query_1204() As String
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim ls_SQL As String = ""
        Dim lObj_ConditionBuilder As Object = New ClsConditionBuilder
        Dim FinalQuery As Object = String.Empty
        Dim wl_Query_1204 As String
        Dim lObj_NextFollowupCondition As New ClsConditionBuilder

        Try

            ' Fragments here open with " WHERE " instead of " AND ", because this base query has
            ' no WHERE clause of its own. Scope tests compare Enquiry columns, so an attachment
            ' whose lead has no matching Enquiry row has NULLs there and drops out whenever a
            ' filter is present.
            If lg_Edition = 5 Then
                Select Case CallingFrm
                    Case "My"
                        ' The employee test is always present, and a team ID of -1 adds no team
                        ' test.
                        ls_SQL = " WHERE Enquiry.empID =" & wl_Title_empID

                        ' Which Team
                        If wl_Title_TeamID <> -1 Then
                            ls_SQL &= " AND Enquiry.tID =" & wl_Title_TeamID
                        End If

                    Case "Coordinator"

                        ls_SQL = " WHERE Enquiry.empID =" & wl_Title_empID

                        ' Which Team
                        If wl_Title_TeamID <> -1 Then
                            ls_SQL &= " AND Enquiry.tID =" & wl_Title_TeamID
                        End If

                    Case "Team"
                        ' For example, team 2 with employee 0 gives " WHERE Enquiry.tID =2".
                        If wl_Title_empID = 0 Then
                            'Followed By All Employees and Team All Teams
                            ls_SQL = " WHERE Enquiry.tID =" & wl_Title_TeamID
                        Else
                            'Followd By Specific Employee and Team All Teams
                            ls_SQL = " WHERE Enquiry.tID =" & wl_Title_TeamID
                            ls_SQL &= " AND Enquiry.empID=" & wl_Title_empID
                        End If
                    Case "Adhoc"
                        ' If both IDs are 0 or both are non-zero, the Else branch applies and
                        ' tests both columns.
                        If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then
                            ls_SQL &= " WHERE Enquiry.empID=" & wl_Title_empID

                        ElseIf wl_Title_empID = 0 And wl_Title_TeamID <> 0 Then
                            ls_SQL &= " WHERE Enquiry.tID =" & wl_Title_TeamID
                        Else
                            ls_SQL &= " WHERE Enquiry.tID =" & wl_Title_TeamID
                            ls_SQL &= " AND Enquiry.empID=" & wl_Title_empID
                        End If

                    Case "Organization"
                        ' -1 for both IDs leaves no WHERE clause, so every attachment is listed.
                        ' Unmatched pairs also leave ls_SQL empty.
                        If wl_Title_empID = -1 And wl_Title_TeamID = -1 Then
                            ls_SQL = ""
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID = 0 Then
                            ls_SQL = " WHERE Enquiry.tID =" & wl_Title_TeamID
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID >= 0 Then
                            ls_SQL = " WHERE Enquiry.tID =" & wl_Title_TeamID
                            ls_SQL &= " AND Enquiry.empID=" & wl_Title_empID
                        End If
                End Select
            Else
                ' Only a positive employee ID adds the WHERE clause; otherwise all attachments are
                ' listed before any date filtering.
                If wl_Title_empID > 0 Then
                    ls_SQL = " WHERE Enquiry.empID= " & wl_Title_empID & " "
                End If
            End If
            'Query created as per selected value from Title Bar. 
            FinalQuery = "SELECT EnquiryAttachment.enqID AS [Lead No],enqName AS [Customer]," _
                  & " EnquiryAttachment.eaFileName AS [File Name], " _
                  & " EnquiryAttachment.eaDate As [Date], usrChild.usrcName As [Document Type], " _
                  & " EnquiryAttachment.eaRemarks AS [Notes],T1.tName AS [Team], emp.empName AS [Attached By] " _
                  & " FROM (((EnquiryAttachment LEFT JOIN Enquiry ON EnquiryAttachment.enqID = Enquiry.enqID) " _
                  & "LEFT JOIN usrChild ON EnquiryAttachment.eaType_usrcID = usrChild.usrcID)  " _
                  & "LEFT JOIN Employee AS emp ON Enquiry.empID=emp.empID)  " _
                  & "LEFT JOIN Team AS T1 ON T1.tID = Enquiry.tID " & ls_SQL

            ' The base query must be set before conditions are added so that GetQuery can combine
            ' the two.
            lObj_ConditionBuilder.BaseQuery = FinalQuery
            ' The three checks cover the checked states of the two date pickers. With neither
            ' checked, no date condition is added. With only From checked, eaDate >= From. With
            ' only To checked, eaDate <= To. With both checked, both bounds apply, giving an
            ' inclusive range.
            If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                lObj_ConditionBuilder.Add("eaDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, Me.dtpFromDate.Value)
            End If
            If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                lObj_ConditionBuilder.Add("eaDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, Me.dtpFromDate.Value)
                lObj_ConditionBuilder.Add("eaDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, Me.dtpToDate.Value)
            End If
            If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                lObj_ConditionBuilder.Add("eaDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, Me.dtpToDate.Value)
            End If


            ' Combines the base query, including any WHERE from ls_SQL, with the eaDate conditions
            ' added above.
            FinalQuery = lObj_ConditionBuilder.GetQuery

            ' Attachments of the highest lead number come first; rows of the same lead keep no
            ' defined order.
            FinalQuery &= " order by EnquiryAttachment.enqID desc"

            Return CStr(FinalQuery)


        Catch ex As Exception
            ' After the message, control reaches the cursor reset and the Nothing return below.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
        ' Nothing is returned only on the exception path and marks that no query was built.
        Return Nothing
    End Function
#End Region

End Class
