' Builds the SQL text for three reports and sets a date display format on the report grid. The two
' lead queries follow the same steps. First, a scope fragment is chosen from lg_Edition,
' CallingFrm, wl_Title_empID and wl_Title_TeamID and appended to a fixed SELECT. That text becomes
' the BaseQuery of a ClsConditionBuilder, optional date bounds from dtpFromDate and dtpToDate are
' added, and ORDER BY is appended to what GetQuery returns. The login query takes the same builder
' path with no conditions, and each query function returns Nothing after showing any error in a
' message box. wp_set_DateTime_Format indexes existing grid columns, so band 0 must already hold
' at least 21 columns when it runs.
Partial Public Class frmReports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the lead-level query for enquiries whose enqStatus_syscID is 1, one row per enquiry,
    ''' with each lookup id resolved to its name through a LEFT JOIN.
    ''' </summary>
    Private Function wf_Query_150301() As String
        Me.Cursor = Cursors.WaitCursor
        ' Declared As Object, so BaseQuery, Add and GetQuery are bound at run time, and a misspelt
        ' member fails only when that line executes.
        Dim lo_conditionBuilder As Object
        Dim ls_Query As Object
        ' ls_Emp starts empty so that, when no branch below matches, the query carries no employee
        ' or team filter.
        Dim ls_Emp As String = ""
        lo_conditionBuilder = New ClsConditionBuilder
        ls_Query = String.Empty
        Try
            ' Edition 5 picks the filter by the form that opened the report; any other edition
            ' filters by employee only, further down.
            If lg_Edition = 5 Then

                Select Case CallingFrm

                    ' "My" and "Coordinator" build the same fragment: always the employee, plus
                    ' the team unless wl_Title_TeamID is -1, e.g. empID 7 and team 3 give " AND
                    ' Enquiry.empID =7 AND Enquiry.tID =3".
                    Case "My"
                        ls_Emp = " AND Enquiry.empID =" & wl_Title_empID

                        If wl_Title_TeamID <> -1 Then
                            ls_Emp = ls_Emp & " AND Enquiry.tID =" & wl_Title_TeamID
                        End If

                    Case "Coordinator"
                        ls_Emp = " AND Enquiry.empID =" & wl_Title_empID

                        If wl_Title_TeamID <> -1 Then
                            ls_Emp = ls_Emp & " AND Enquiry.tID =" & wl_Title_TeamID
                        End If

                    Case "Team"
                        ' An empID of 0 means team only; any other value, including -1, adds the
                        ' employee test as well.
                        If wl_Title_empID = 0 Then
                            ls_Emp = " AND Enquiry.tID =" & wl_Title_TeamID
                        Else
                            ls_Emp = " AND Enquiry.tID =" & wl_Title_TeamID
                            ls_Emp = ls_Emp & " AND Enquiry.empID=" & wl_Title_empID
                        End If

                    Case "Adhoc"
                        If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then
                            ' if your team is zero and only emp id is not zero
                            ls_Emp = ls_Emp & " AND Enquiry.empID=" & wl_Title_empID
                        ElseIf wl_Title_TeamID <> 0 And wl_Title_empID = 0 Then
                            ' if your team is not zero and only emp id is zero
                            ls_Emp = ls_Emp & " AND Enquiry.tID =" & wl_Title_TeamID
                        Else
                            ' When both id is not zero
                            ls_Emp = ls_Emp & " AND Enquiry.tID =" & wl_Title_TeamID
                            ls_Emp = ls_Emp & " AND Enquiry.empID=" & wl_Title_empID
                        End If

                    Case "Organization"
                        ' Combinations that no branch matches, such as empID -1 with team 4, or
                        ' team -1 with empID 0, leave ls_Emp empty, so the query is not narrowed
                        ' to a team or employee.
                        If wl_Title_empID = -1 And wl_Title_TeamID = -1 Then
                            ' "Whole Organization selected to the user, So Give all the data"
                            ls_Emp = ""
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID = 0 Then
                            ' "Whole Organization not selected and Team is selected without empid, 
                            ' So give the all the data related to that team"
                            ls_Emp = " AND Enquiry.tID =" & wl_Title_TeamID
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID >= 0 Then
                            ' Reached only when empID is not 0, because that case is taken above;
                            ' e.g. team 0 and empID 5 give " AND Enquiry.tID =0 AND
                            ' Enquiry.empID=5".
                            ls_Emp = " AND Enquiry.tID =" & wl_Title_TeamID
                            ls_Emp = ls_Emp & " AND Enquiry.empID=" & wl_Title_empID

                        End If
                End Select
            Else

                ' A zero or negative id adds no filter here, so every enquiry with the status is
                ' listed.
                If wl_Title_empID > 0 Then
                    ls_Emp = " AND Enquiry.empID= " & wl_Title_empID & " "
                End If

            End If

            ' ls_Emp is appended directly after the WHERE test, so every fragment above must begin
            ' with " AND". The joins are nested in parentheses, each closing after one LEFT JOIN,
            ' so each join extends the result of the ones before it. usrChild is joined under
            ' several aliases because several lookup columns of Enquiry point into that one table,
            ' and an unmatched id yields a null column rather than dropping the enquiry.
            ls_Query = " SELECT Enquiry.enqID AS [Lead No], Enquiry.enqDate AS [Lead Date],   " & _
                       ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") + _
                       " AS [Lead Time], " & _
                       " Customer.cusName AS [Customer]," & _
                       "Enquiry.enqName AS [Name], " & _
                       "Enquiry.enqStatusDate AS [Won Date], " & _
                       "usrChild.usrcName AS [Reason], " & _
                       "Enquiry.enqStatusRemarks AS [Won Notes]," & _
                       "enqAmount AS [Amount]," & _
                       "Enquiry.enqBookedAmount AS [Won Amount]," & _
                       "Enquiry.enqIncentive AS [Incentive], " & _
                       "Enquiry.enqPaymentDate AS [Payment Date], " & _
                       "[Payment Mode].usrcName AS [Payment Mode], " & _
                       "Enquiry.enqBankName AS [Bank Name], " & _
                       "Enquiry.enqChequeNo AS [Cheque No], " & _
                       "Enquiry.enqAmountPaid AS [Amount Paid], " & _
                       "Enquiry.enqPaymentRemark AS [Payment Notes], " & _
                       " Enquiry.enqContactPerson AS [Contact Person] , " & _
                       "Enquiry.enqAddress AS [Address], " & _
                       " Enquiry.enqTelephone AS [Telephone No], " & _
                       "Enquiry.enqMoblie AS [Mobile No], " & _
                       "Enquiry.enqEmail AS [Email], " & _
                       "Enquiry.enqWebsite AS [Website], " & _
                       "  CusType.usrcName AS [Customer Type], " & _
                       "Region.usrcName AS [Region], " & _
                       "source.usrcName AS [Source], " & _
                       "leadtype.usrcName AS [Lead Type], " & _
                       "Priority.usrcName AS [Priority], " & _
                       "LeadStage.usrcName AS [Lead Stage], " & _
                       "enqRefferredby AS [Referred By], " & _
                       " T1.tName AS [Team], " & _
                       "Employee.empName AS [Assigned To], " & _
                       "sysChild.syscName AS [Closure] " & _
                       " FROM (((((((((((Enquiry LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID) " & _
                       " LEFT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID) " & _
                       " LEFT JOIN Employee ON Enquiry.empID = Employee.empID) " & _
                       " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) " & _
                       " LEFT JOIN Customer ON Enquiry.cusID = Customer.cusID) LEFT JOIN usrChild AS cusType ON Enquiry.enqCustType_usrcID = cusType.usrcID) " & _
                       " LEFT JOIN usrChild AS source ON Enquiry.enqSource_usrcID = source.usrcID) " & _
                       " LEFT JOIN usrChild AS [Payment Mode] ON Enquiry.enqPaymentType_usrcID = [Payment Mode].usrcID) LEFT JOIN usrChild AS leadtype ON Enquiry.enqType_usrcID = leadtype.usrcID) " & _
                       " LEFT JOIN usrChild AS Priority ON Enquiry.enqPriority_usrcID = Priority.usrcID) " & _
                       " LEFT JOIN usrChild AS LeadStage ON Enquiry.enqStage_usrcID = LeadStage.usrcID) " & _
                       " LEFT JOIN Team AS T1 ON T1.tID = Enquiry.tID " & _
                       " WHERE Enquiry.enqStatus_syscID = 1 " & ls_Emp


            ' The builder receives the whole query, scope fragment included, before any date
            ' condition is added.
            lo_conditionBuilder.BaseQuery = ls_Query

            ' The three checks cover from-only, both and to-only; with neither box checked, no
            ' date bound is added. Both bounds are inclusive and apply to enqStatusDate, not the
            ' lead date.
            If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                lo_conditionBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value)
            End If

            If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                lo_conditionBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value)
                lo_conditionBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value)
            End If

            If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                lo_conditionBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value)
            End If


            ' ORDER BY is appended after GetQuery so it stays behind any conditions the builder
            ' places in the query.
            ls_Query = lo_conditionBuilder.GetQuery
            ls_Query = ls_Query & " ORDER BY Enquiry.enqID ASC"

            wf_Query_150301 = ls_Query
            ' Exit Function skips RoutineExit, so the cursor is set back to Arrow only after a
            ' caught exception.
            Exit Function
        Catch ex As Exception
            ' After the message the function returns Nothing, since its return value was never
            ' assigned on this path.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            GoTo RoutineExit
        End Try

RoutineExit:
        Me.Cursor = Cursors.Arrow
    End Function
    ''' <summary>
    ''' Uses the same scope and date filtering as wf_Query_150301, but lists one row per order
    ''' product line rather than one per enquiry.
    ''' </summary>
    Private Function wf_Query_150302() As String
        Me.Cursor = Cursors.WaitCursor
        Dim lo_conditionBuilder As Object
        Dim ls_Query As Object
        Dim ls_Emp As String = ""
        lo_conditionBuilder = New ClsConditionBuilder
        ls_Query = String.Empty
        Try

            ' The scope branches below repeat those of wf_Query_150301 line for line; the two
            ' reports only filter alike while both copies are edited together.
            If lg_Edition = 5 Then

                Select Case CallingFrm

                    Case "My"
                        ls_Emp = " AND Enquiry.empID =" & wl_Title_empID

                        If wl_Title_TeamID <> -1 Then
                            ls_Emp = ls_Emp & " AND Enquiry.tID =" & wl_Title_TeamID
                        End If

                    Case "Coordinator"
                        ls_Emp = " AND Enquiry.empID =" & wl_Title_empID

                        If wl_Title_TeamID <> -1 Then
                            ls_Emp = ls_Emp & " AND Enquiry.tID =" & wl_Title_TeamID
                        End If

                    Case "Team"
                        If wl_Title_empID = 0 Then
                            ls_Emp = " AND Enquiry.tID =" & wl_Title_TeamID
                        Else
                            ls_Emp = " AND Enquiry.tID =" & wl_Title_TeamID
                            ls_Emp = ls_Emp & " AND Enquiry.empID=" & wl_Title_empID
                        End If

                    Case "Adhoc"
                        If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then
                            ' if your team is zero and only emp id is not zero
                            ls_Emp = ls_Emp & " AND Enquiry.empID=" & wl_Title_empID
                        ElseIf wl_Title_TeamID <> 0 And wl_Title_empID = 0 Then
                            ' if your team is not zero and only emp id is zero
                            ls_Emp = ls_Emp & " AND Enquiry.tID =" & wl_Title_TeamID
                        Else
                            ' When both id is not zero
                            ls_Emp = ls_Emp & " AND Enquiry.tID =" & wl_Title_TeamID
                            ls_Emp = ls_Emp & " AND Enquiry.empID=" & wl_Title_empID
                        End If

                    Case "Organization"
                        If wl_Title_empID = -1 And wl_Title_TeamID = -1 Then
                            ' "Whole Organization selected to the user, So Give all the data"
                            ls_Emp = ""
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID = 0 Then
                            ' "Whole Organization not selected and Team is selected without empid, 
                            ' So give the all the data related to that team"
                            ls_Emp = " AND Enquiry.tID =" & wl_Title_TeamID
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID >= 0 Then
                            ls_Emp = " AND Enquiry.tID =" & wl_Title_TeamID
                            ls_Emp = ls_Emp & " AND Enquiry.empID=" & wl_Title_empID

                        End If
                End Select
            Else

                If wl_Title_empID > 0 Then
                    ls_Emp = " AND Enquiry.empID= " & wl_Title_empID & " "
                End If

            End If

            ' The query is driven from OrderProduct, with Enquiry left-joined onto it together
            ' with its Region and Source lookups. Product lines whose enqID has no matching
            ' Enquiry get null Enquiry fields and are then dropped by the WHERE test on
            ' enqStatus_syscID. An enquiry with no product lines never appears.
            ls_Query = " SELECT Enquiry.enqID AS [Lead No], Enquiry.enqDate AS [Lead Date],  " & _
                       ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") + _
                       " AS [Lead Time], " & _
                       " Customer.cusName AS [Customer], Enquiry.enqName AS [Name],Product.prodName AS [Product Name], Product.prodCode AS [Product Code], Brand.bndName AS [Brand],  OrderProduct.opModel AS [Model], OrderProduct.opDescription AS [Description],  OrderProduct.opRate AS [Rate], OrderProduct.opQuantity AS [Quantity], OrderProduct.opAmount AS [Amount]," & _
                       " Enquiry.enqStatusDate AS [Won Date], Reason.usrcName AS [Reason], Enquiry.enqStatusRemarks AS [Won Note], " & _
                       " Enquiry.enqContactPerson AS [Contact Person] , Enquiry.enqAddress AS [Address], " & _
                       " Enquiry.enqTelephone AS [Telephone No], Enquiry.enqMoblie AS [Mobile No], Enquiry.enqEmail AS [Email], " & _
                       " Enquiry.enqWebsite AS [Website], " & _
                       "CusType.usrcName AS [Customer Type], Region.usrcName AS [Region], Source.usrcName AS [Source], leadtype.usrcName AS [Lead Type], " & _
                       " Priority.usrcName AS [Priority], LeadStage.usrcName AS [Lead Stage], " & _
                       " enqRefferredby AS [Referred By], T1.tName AS [Team], Emp.empName AS [Assigned To]" & _
                       " FROM ((((((((((OrderProduct LEFT JOIN Product ON OrderProduct.prodID = Product.prodID) " & _
                       " LEFT JOIN Brand ON OrderProduct.bndID = Brand.bndID) " & _
                       " LEFT JOIN ((Enquiry  LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID)" & _
                       " LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID) ON OrderProduct.enqID = Enquiry.enqID)" & _
                       " LEFT JOIN Customer ON Enquiry.cusID = Customer.cusID) LEFT JOIN usrChild AS cusType ON Enquiry.enqCustType_usrcID = cusType.usrcID) " & _
                       " LEFT JOIN Employee AS Emp ON Enquiry.empID = Emp.empID)" & _
                       " LEFT JOIN usrChild AS leadtype ON Enquiry.enqType_usrcID = leadtype.usrcID) " & _
                       " LEFT JOIN usrChild AS Reason ON Enquiry.enqReason_usrcID = Reason.usrcID) " & _
                       " LEFT JOIN usrChild AS Priority ON Enquiry.enqPriority_usrcID = Priority.usrcID) " & _
                       " LEFT JOIN usrChild AS LeadStage ON Enquiry.enqStage_usrcID = LeadStage.usrcID) " & _
                       " LEFT JOIN Team AS T1 ON T1.tID = Enquiry.tID " & _
                       " WHERE Enquiry.enqStatus_syscID=1 " & ls_Emp


            lo_conditionBuilder.BaseQuery = ls_Query

            ' These bounds give the same inclusive enqStatusDate range as in the lead-level
            ' report.
            If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                lo_conditionBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value)
            End If

            If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                lo_conditionBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value)
                lo_conditionBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value)
            End If

            If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                lo_conditionBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value)
            End If

            ls_Query = lo_conditionBuilder.GetQuery
            ls_Query = ls_Query & " ORDER BY Enquiry.enqID ASC"

            wf_Query_150302 = ls_Query
            ' As in wf_Query_150301, leaving here bypasses RoutineExit and the cursor reset it
            ' holds.
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            GoTo RoutineExit
        End Try

RoutineExit:
        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Lists employees with their last login date and a day-interval difference between
    ''' empLastLoginDate and ClsValueParser.GetdbDate(). The SQL form of that difference comes from
    ''' ClsFieldParser.datediffformat.
    ''' </summary>
    Private Function wf_Query_1601() As String
        Me.Cursor = Cursors.WaitCursor
        Dim lo_conditionBuilder As Object
        Dim ls_Query As Object
        ' ls_Condition stays empty. It is appended between the builder output and ORDER BY, so any
        ' text placed in it must be SQL that can come before ORDER BY.
        Dim ls_Condition As String = ""


        lo_conditionBuilder = New ClsConditionBuilder
        ls_Query = String.Empty


        Try


            ls_Query = "SELECT empName AS [Employee Name], empLastLoginDate AS [Last Login Date]," + ClsFieldParser.datediffformat(ClsFieldParser.DateInterval.day, "empLastLoginDate", ClsValueParser.GetdbDate()) + " AS [No of Days]  FROM Employee"



            ' No conditions are added, so GetQuery is given only this base query.
            lo_conditionBuilder.BaseQuery = ls_Query

            ls_Query = lo_conditionBuilder.GetQuery
            ' Ascending order puts the earliest last-login dates first.
            ls_Query = ls_Query & ls_Condition & " Order by empLastLoginDate ASC"

            wf_Query_1601 = ls_Query
            Exit Function

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            GoTo RoutineExit
        End Try

RoutineExit:
        Me.Cursor = Cursors.Arrow
    End Function
    ''' <summary>
    ''' Sets a date and time display format on one grid column for five report nodes; any other node
    ''' leaves the grid unchanged.
    ''' </summary>
    Private Sub wp_set_DateTime_Format(ByVal node As String)
        Me.Cursor = Cursors.WaitCursor
        Try

            ' Note:- Please Update DateFormat when you add any fields in Report
            ' FOR DATE FORMATE
            Select Case node

                    ' for 1100 RFQ Reports
                Case REPORT_1101_RFQ_REPORT
                    ' Column 20 of band 0 is chosen by position, so adding or removing a column
                    ' before it in these reports' queries moves the format onto another field. The
                    ' pattern shows day/month/year with a 12-hour clock and an AM/PM designator. A
                    ' grid with fewer than 21 columns throws here, and the Catch below handles it.
                    ultragrdReports.DisplayLayout.Bands(0).Columns(20).Format = "dd/MM/yyyy hh:mm:ss tt"
                Case REPORT_1102_REFERENCE_REPORT
                    ultragrdReports.DisplayLayout.Bands(0).Columns(20).Format = "dd/MM/yyyy hh:mm:ss tt"
                Case REPORT_1104_PENDING_REPORT
                    ultragrdReports.DisplayLayout.Bands(0).Columns(20).Format = "dd/MM/yyyy hh:mm:ss tt"
                Case REPORT_1401_WON_REPORT
                    ultragrdReports.DisplayLayout.Bands(0).Columns(20).Format = "dd/MM/yyyy hh:mm:ss tt"
                Case REPORT_1402_LOST_REPORT
                    ultragrdReports.DisplayLayout.Bands(0).Columns(20).Format = "dd/MM/yyyy hh:mm:ss tt"

            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            GoTo RoutineExit
        End Try
' This Sub has no exit before the label, so unlike the query functions it sets the cursor back to
' Arrow on both the normal and the error path.
RoutineExit:
        Me.Cursor = Cursors.Arrow
    End Sub
End Class
