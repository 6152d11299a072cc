' Builds the SQL text for three grouped counts of Enquiry rows, each keyed on a different usrChild
' lookup column: priority, type and stage. All three functions follow one pattern: a SELECT over
' Enquiry left-joined to usrChild, then a WHERE clause chosen from lg_Edition, CallingFrm,
' wl_Title_empID and wl_Title_TeamID. ClsConditionBuilder then merges in date limits from
' dtpFromDate and dtpToDate, and a GROUP BY closes the text. Each returns the finished string, or
' Nothing after showing a message box if any step throws. None of them runs the query; they only
' read form state and return text.
Imports Infragistics.Win.UltraWinChart
Partial Public Class frmMyMIS
    Inherits System.Windows.Forms.Form
    Implements IMaster


#Region "WorkFlow using in Module 1007"

    ''' <summary>
    ''' Returns the per-priority count query. The result is held in the function's own name, which
    ''' VB returns when the function ends, so every later line appends to or replaces that variable.
    ''' </summary>
    Private Function wf_Query_1007() As String

        ' The wait cursor is set before the Try. Within this function only the Catch path sets the
        ' arrow cursor back, so on success the cursor is left as wait.
        Me.Cursor = Cursors.WaitCursor
        Dim lcls_ConditionBuilder As New ClsConditionBuilder

        Try

            ' Count on the foreign-key column skips nulls, so enquiries with no priority ID form
            ' one null-named group with a count of 0. An ID with no usrChild match also gets a
            ' null name but is counted. Every row's % column is the constant 0.01.
            wf_Query_1007 = "SELECT usrChild.usrcName AS [Priority],Count(Enquiry.enqPriority_usrcID) AS [Count], 0.01 AS [%]" & _
                    " FROM Enquiry " & _
                    " LEFT JOIN usrChild ON Enquiry.enqPriority_usrcID = usrChild.usrcID "


            ' Edition 5 scopes the query by the calling form's role; any other edition only
            ' narrows to one employee when wl_Title_empID is positive.
            If lg_Edition = 5 Then
                ' A CallingFrm value that matches no Case adds no WHERE, so the query counts all
                ' enquiries within the date limits.
                Select Case CallingFrm
                    Case "My"
                        wf_Query_1007 += " WHERE Enquiry.empID =" & wl_Title_empID.ToString & " "
                        ' A team ID of -1 means no team limit, so empID 7 with TeamID -1 gives "
                        ' WHERE Enquiry.empID =7 " alone.
                        If wl_Title_TeamID <> -1 Then
                            wf_Query_1007 += " AND Enquiry.tID =" & wl_Title_TeamID
                        End If
                    ' Same filter as "My": the employee is always applied, the team only when
                    ' TeamID is not -1.
                    Case "Coordinator"
                        wf_Query_1007 += " WHERE Enquiry.empID =" & wl_Title_empID.ToString & " "
                        If wl_Title_TeamID <> -1 Then
                            wf_Query_1007 += " AND Enquiry.tID =" & wl_Title_TeamID
                        End If

                    Case "Team"

                        ' Here an employee ID of 0 means the whole team; TeamID 4 with empID 0
                        ' gives " WHERE Enquiry.tID =4 ".
                        If wl_Title_empID = 0 Then
                            wf_Query_1007 += " WHERE Enquiry.tID =" & wl_Title_TeamID & " "
                        Else

                            wf_Query_1007 += " WHERE Enquiry.tID =" & wl_Title_TeamID
                            wf_Query_1007 += " AND Enquiry.empID=" & wl_Title_empID & " "
                        End If

                    Case "Adhoc"
                        ' Exactly one nonzero ID picks that single filter. When both are nonzero,
                        ' or both are zero, the Else adds both, so empID 0 and TeamID 0 yields "
                        ' WHERE Enquiry.tID =0 AND Enquiry.empID=0".
                        If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then
                            wf_Query_1007 += " WHERE Enquiry.empID=" & wl_Title_empID
                        ElseIf wl_Title_TeamID <> 0 And wl_Title_empID = 0 Then
                            wf_Query_1007 += " WHERE Enquiry.tID =" & wl_Title_TeamID
                        Else
                            wf_Query_1007 += " WHERE Enquiry.tID =" & wl_Title_TeamID
                            wf_Query_1007 += " AND Enquiry.empID=" & wl_Title_empID
                        End If

                    Case "Organization"
                        ' Both IDs at -1 leave the query unfiltered. Any other pair follows the
                        ' Team rules, so TeamID -1 with empID 0 gives " WHERE Enquiry.tID =-1 ".
                        If wl_Title_TeamID = -1 And wl_Title_empID = -1 Then
                            wf_Query_1007 += ""
                        Else


                            If wl_Title_empID = 0 Then
                                wf_Query_1007 += " WHERE Enquiry.tID =" & wl_Title_TeamID & " "
                            Else
                                wf_Query_1007 += " WHERE Enquiry.tID =" & wl_Title_TeamID
                                wf_Query_1007 += " AND Enquiry.empID=" & wl_Title_empID & " "
                            End If
                        End If
                End Select
            Else
                ' A zero or negative employee ID adds no WHERE here.
                If wl_Title_empID > 0 Then
                    wf_Query_1007 += " WHERE Enquiry.empID= " & wl_Title_empID & " "
                End If
            End If

            'Condition
            lcls_ConditionBuilder.BaseQuery = wf_Query_1007
            ' Date limits apply only while both pickers are enabled. The three Checked cases below
            ' exclude each other, and with neither checked no date condition is added.
            If dtpFromDate.Enabled = True And dtpToDate.Enabled = True Then


                ' From only: enqDate on or after the start of the From day, since .Date drops the
                ' time.
                If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                    lcls_ConditionBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, Nothing, True)
                End If


                If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                    ' This branch and the From-only branch strip the time with .Date. The To-only
                    ' branch passes the picker value with its time of day, so a To of 14:30
                    ' compares against 14:30, not midnight.
                    lcls_ConditionBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)
                End If

                ' To only: enqDate up to the To picker's value.
                If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                    lcls_ConditionBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                End If
            End If

            ' GetQuery's result replaces the local text, so the date conditions reach the returned
            ' string only through the builder, which was given the scoped query as BaseQuery.
            wf_Query_1007 = lcls_ConditionBuilder.GetQuery

            ' GROUP BY is appended after GetQuery so any conditions the builder adds stay ahead of
            ' it. Grouping is by name, so distinct IDs sharing one usrcName fold into one row.
            wf_Query_1007 &= " GROUP BY usrChild.usrcName"

        Catch ex As Exception
            ' The exception message is shown to the user here; the caller receives only the
            ' Nothing return.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            ' A Nothing return is the only failure signal the function gives.
            wf_Query_1007 = Nothing
            Me.Cursor = Cursors.Arrow
        End Try

    End Function

#End Region

#Region "Work Flow Using in Module 1008"
    ''' <summary>
    ''' Same construction as wf_Query_1007, but counts by enquiry type through enqType_usrcID and
    ''' labels the first column Lead Type. A change to the scoping rules has to be repeated in all
    ''' three functions to keep their results consistent.
    ''' </summary>
    Private Function wf_Query_1008() As String

        Me.Cursor = Cursors.WaitCursor
        Dim lcls_ConditionBuilder As New ClsConditionBuilder

        Try

            ' The join and Count both use enqType_usrcID, so enquiries with a null type form one
            ' null-named group counted as 0.
            wf_Query_1008 = "SELECT usrChild.usrcName AS [Lead Type],Count(Enquiry.enqType_usrcID) AS [Count], 0.01 AS [%]" & _
                    " FROM Enquiry " & _
                    " LEFT JOIN usrChild ON Enquiry.enqType_usrcID = usrChild.usrcID "


            If lg_Edition = 5 Then
                Select Case CallingFrm
                    Case "My"
                        wf_Query_1008 += " WHERE Enquiry.empID =" & wl_Title_empID.ToString & " "
                        If wl_Title_TeamID <> -1 Then
                            wf_Query_1008 += " AND Enquiry.tID =" & wl_Title_TeamID
                        End If
                    Case "Coordinator"
                        wf_Query_1008 += " WHERE Enquiry.empID =" & wl_Title_empID.ToString & " "
                        If wl_Title_TeamID <> -1 Then
                            wf_Query_1008 += " AND Enquiry.tID =" & wl_Title_TeamID
                        End If

                    Case "Team"

                        If wl_Title_empID = 0 Then
                            wf_Query_1008 += " WHERE Enquiry.tID =" & wl_Title_TeamID & " "
                        Else

                            wf_Query_1008 += " WHERE Enquiry.tID =" & wl_Title_TeamID

                            wf_Query_1008 += " AND Enquiry.empID=" & wl_Title_empID & " "
                        End If

                    Case "Adhoc"
                        ' As in the priority query, TeamID 3 with empID 0 gives only " WHERE
                        ' Enquiry.tID =3", with no trailing space.
                        If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then
                            wf_Query_1008 += " WHERE Enquiry.empID=" & wl_Title_empID
                        ElseIf wl_Title_TeamID <> 0 And wl_Title_empID = 0 Then
                            wf_Query_1008 += " WHERE Enquiry.tID =" & wl_Title_TeamID
                        Else
                            wf_Query_1008 += " WHERE Enquiry.tID =" & wl_Title_TeamID
                            wf_Query_1008 += " AND Enquiry.empID=" & wl_Title_empID
                        End If

                    Case "Organization"
                        ' The += "" adds nothing; both IDs at -1 mean no WHERE at all.
                        If wl_Title_TeamID = -1 And wl_Title_empID = -1 Then
                            wf_Query_1008 += ""
                        Else


                            If wl_Title_empID = 0 Then
                                wf_Query_1008 += " WHERE Enquiry.tID =" & wl_Title_TeamID & " "
                            Else

                                wf_Query_1008 += " WHERE Enquiry.tID =" & wl_Title_TeamID

                                wf_Query_1008 += " AND Enquiry.empID=" & wl_Title_empID & " "
                            End If
                        End If
                End Select
            Else
                ' Outside edition 5 the team ID is not used at all.
                If wl_Title_empID > 0 Then
                    wf_Query_1008 += " WHERE Enquiry.empID= " & wl_Title_empID & " "
                End If
            End If
            'Condition
            lcls_ConditionBuilder.BaseQuery = wf_Query_1008

            ' Only the date limits depend on the pickers; all scoping above comes from
            ' wl_Title_empID and wl_Title_TeamID.
            If dtpFromDate.Enabled = True And dtpToDate.Enabled = True Then


                If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                    lcls_ConditionBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, Nothing, True)
                End If


                If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                    lcls_ConditionBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)
                End If

                If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                    lcls_ConditionBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                End If
            End If

            wf_Query_1008 = lcls_ConditionBuilder.GetQuery

            ' usrcName is the only non-aggregate, non-constant column in the SELECT, and it is the
            ' one grouped on.
            wf_Query_1008 &= " GROUP BY usrChild.usrcName"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            ' On failure the return is Nothing and the cursor is set back to the arrow.
            wf_Query_1008 = Nothing
            Me.Cursor = Cursors.Arrow
        End Try

    End Function
#End Region

#Region "Work Flow Using in Module 1009"
    ''' <summary>
    ''' Same construction again, counting by enquiry stage through enqStage_usrcID with the first
    ''' column labelled Lead Stage.
    ''' </summary>
    Private Function wf_Query_1009() As String

        Me.Cursor = Cursors.WaitCursor
        Dim lcls_ConditionBuilder As New ClsConditionBuilder

        Try

            wf_Query_1009 = "SELECT usrChild.usrcName AS [Lead Stage],Count(Enquiry.enqStage_usrcID) AS [Count], 0.01 AS [%]" & _
                    " FROM Enquiry " & _
                    " LEFT JOIN usrChild ON Enquiry.enqStage_usrcID = usrChild.usrcID "


            ' Edition 5 filters by role as in the other two queries; these functions read
            ' lg_Edition but never set it.
            If lg_Edition = 5 Then
                Select Case CallingFrm
                    Case "My"
                        wf_Query_1009 += " WHERE Enquiry.empID =" & wl_Title_empID.ToString & " "
                        If wl_Title_TeamID <> -1 Then
                            wf_Query_1009 += " AND Enquiry.tID =" & wl_Title_TeamID
                        End If
                    Case "Coordinator"
                        wf_Query_1009 += " WHERE Enquiry.empID =" & wl_Title_empID.ToString & " "
                        If wl_Title_TeamID <> -1 Then
                            wf_Query_1009 += " AND Enquiry.tID =" & wl_Title_TeamID
                        End If

                    Case "Team"

                        If wl_Title_empID = 0 Then
                            wf_Query_1009 += " WHERE Enquiry.tID =" & wl_Title_TeamID & " "
                        Else

                            wf_Query_1009 += " WHERE Enquiry.tID =" & wl_Title_TeamID

                            wf_Query_1009 += " AND Enquiry.empID=" & wl_Title_empID & " "
                        End If

                    Case "Adhoc"
                        If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then
                            wf_Query_1009 += " WHERE Enquiry.empID=" & wl_Title_empID
                        ElseIf wl_Title_TeamID <> 0 And wl_Title_empID = 0 Then
                            wf_Query_1009 += " WHERE Enquiry.tID =" & wl_Title_TeamID
                        Else
                            wf_Query_1009 += " WHERE Enquiry.tID =" & wl_Title_TeamID
                            wf_Query_1009 += " AND Enquiry.empID=" & wl_Title_empID
                        End If

                    Case "Organization"
                        ' Apart from an unmatched CallingFrm, Organization with both IDs at -1 is
                        ' the only role case that returns enquiries for every employee and team.
                        If wl_Title_TeamID = -1 And wl_Title_empID = -1 Then
                            wf_Query_1009 += ""
                        Else


                            If wl_Title_empID = 0 Then
                                wf_Query_1009 += " WHERE Enquiry.tID =" & wl_Title_TeamID & " "
                            Else

                                wf_Query_1009 += " WHERE Enquiry.tID =" & wl_Title_TeamID
                                wf_Query_1009 += " AND Enquiry.empID=" & wl_Title_empID & " "
                            End If
                        End If
                End Select
            Else
                If wl_Title_empID > 0 Then
                    wf_Query_1009 += " WHERE Enquiry.empID= " & wl_Title_empID & " "
                End If
            End If

            'Condition
            lcls_ConditionBuilder.BaseQuery = wf_Query_1009

            If dtpFromDate.Enabled = True And dtpToDate.Enabled = True Then


                If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                    lcls_ConditionBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, Nothing, True)
                End If


                If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                    ' Both checked: enqDate between the From and To days, each with its time
                    ' dropped by .Date.
                    lcls_ConditionBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)
                End If

                If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                    lcls_ConditionBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                End If
            End If

            ' The builder's text is assigned back before GROUP BY is added, in the same order as
            ' the other two queries.
            wf_Query_1009 = lcls_ConditionBuilder.GetQuery

            wf_Query_1009 &= " GROUP BY usrChild.usrcName"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            wf_Query_1009 = Nothing
            ' Within this function the arrow cursor is restored only in this Catch block.
            Me.Cursor = Cursors.Arrow
        End Try

    End Function
#End Region

End Class
