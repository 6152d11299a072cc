' Builds the SQL text for two closure reports over enquiries with a nonzero status: one lists one
' row per enquiry, the other one row per enquiry product line. Both functions follow the same
' path. First they build a level filter from the edition, the calling screen and the selected
' employee and team IDs. That filter is appended to a fixed SELECT with lookup joins, and the
' result goes to a ClsConditionBuilder that adds the optional closure-date range. ORDER BY is
' appended last. The form fields they read are not changed here, so they must hold the current
' selection before either function is called.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Infragistics.Win.UltraWinGrid
Imports Microsoft.Office.Interop

Partial Public Class frmReports
    Inherits System.Windows.Forms.Form


#Region "Query"

#Region "Daily Opportunity Report"
    ''' <summary>
    ''' Returns the query text for the per-enquiry closure report; nothing is executed against the
    ''' database here.
    ''' </summary>
    Private Function wf_Query_1501() As String

        Me.Cursor = Cursors.WaitCursor 'Change mouse cursor

        ' Starts empty so a case that adds no filter leaves the base WHERE unchanged; every
        ' fragment put here begins with " AND " because it is appended after the fixed status
        ' condition.
        Dim lsWhereCriteria As String = ""
        Dim lc_Qry As Object
        Dim Query As Object
        ' lc_Qry is typed Object, so BaseQuery, Add and GetQuery are bound at run time; a wrong
        ' member name or argument only fails when the call executes, and then lands in the Catch
        ' below.
        lc_Qry = New ClsConditionBuilder
        Query = String.Empty

        Try

            'Add for Level filter
            If lg_Edition = 5 Then
                ' Edition 5 scopes rows by the screen that opened the report; a CallingFrm value
                ' not listed here leaves the criteria empty, so no employee or team filter
                ' applies.
                Select Case CallingFrm
                    Case "My"

                        ' The employee filter always applies here; the team filter is skipped only
                        ' for team -1, so employee 7 with team -1 gives " AND Enquiry.empID =7".
                        lsWhereCriteria = " AND Enquiry.empID =" & wl_Title_empID
                        If wl_Title_TeamID <> -1 Then
                            lsWhereCriteria &= " AND Enquiry.tID =" & wl_Title_TeamID
                        End If

                    Case "Coordinator"

                        ' Same rule as "My"; only the trailing space differs.
                        lsWhereCriteria = " AND Enquiry.empID =" & wl_Title_empID & " "
                        If wl_Title_TeamID <> -1 Then
                            lsWhereCriteria &= " AND Enquiry.tID =" & wl_Title_TeamID
                        End If
                    Case "Team"

                        ' Employee 0 means the whole team: team 3 with employee 0 adds only " AND
                        ' Enquiry.tID =3 ", otherwise both IDs must match.
                        If wl_Title_empID = 0 Then
                            lsWhereCriteria = " AND Enquiry.tID =" & wl_Title_TeamID & " "
                        Else
                            lsWhereCriteria = " AND Enquiry.tID =" & wl_Title_TeamID
                            lsWhereCriteria = lsWhereCriteria & " AND Enquiry.empID=" & wl_Title_empID & " "
                        End If

                    Case "Adhoc"

                        ' Exactly one nonzero ID filters on that ID alone. The Else branch covers
                        ' both nonzero and both zero, so team 0 with employee 0 still adds tID =0
                        ' and empID=0 conditions. Because the criteria start empty, these
                        ' concatenations act as plain assignments.
                        If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then
                            lsWhereCriteria = lsWhereCriteria & " AND Enquiry.empID=" & wl_Title_empID
                        ElseIf wl_Title_TeamID <> 0 And wl_Title_empID = 0 Then
                            lsWhereCriteria = lsWhereCriteria & " AND Enquiry.tID =" & wl_Title_TeamID
                        Else
                            lsWhereCriteria = lsWhereCriteria & " AND Enquiry.tID =" & wl_Title_TeamID
                            lsWhereCriteria = lsWhereCriteria & " AND Enquiry.empID=" & wl_Title_empID
                        End If

                    Case "Organization"

                        ' Both IDs at -1 means no filter. Employee 0 is tested before the
                        ' both-nonnegative branch, so team 2 with employee 0 filters on team only.
                        ' A pair matching no branch, such as team -1 with employee 5, leaves the
                        ' criteria empty.
                        If wl_Title_empID = -1 And wl_Title_TeamID = -1 Then
                            lsWhereCriteria = ""
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID = 0 Then
                            lsWhereCriteria = " AND Enquiry.tID =" & wl_Title_TeamID & " "
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID >= 0 Then
                            lsWhereCriteria = " AND Enquiry.tID =" & wl_Title_TeamID
                            lsWhereCriteria = lsWhereCriteria & " AND Enquiry.empID=" & wl_Title_empID & " "
                        End If
                End Select
            Else
                ' Outside edition 5 only a positive employee ID narrows the rows; the team ID is
                ' not used.
                If wl_Title_empID > 0 Then
                    lsWhereCriteria = " AND Enquiry.empID= " & wl_Title_empID & " "
                End If
            End If

            ' Each aliased usrChild join resolves a different lookup column on Enquiry to its
            ' name, and the unaliased usrChild join supplies Reason. Every LEFT JOIN except the
            ' last closes one leading parenthesis, so these twelve joins need eleven opening
            ' parentheses; keep the count in step when adding or removing a lookup. Left joins
            ' keep enquiries whose lookup IDs have no match, with those columns empty.
            Query = " SELECT Enquiry.enqID AS [Lead No], Enquiry.enqDate AS [Lead Date],   " & _
                    ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Lead Time], " & _
                    " Customer.cusName AS [Customer],Enquiry.enqName AS [Name], " & _
                    "Enquiry.enqStatusDate AS [Closure Date],sysChild.syscName AS [Closure], usrChild.usrcName AS [Reason], " & _
                    "Enquiry.enqStatusRemarks AS [Closure Note], Enquiry.enqAmount AS [Amount],Enquiry.enqBookedAmount AS [Won Amount], Enquiry.enqIncentive AS Incentive, " & _
                    " Enquiry.enqContactPerson AS [Contact Person] , Enquiry.enqAddress AS [Address],  Enquiry.enqTelephone AS [Telephone No], Enquiry.enqMoblie AS [Mobile No], " & _
                    "Enquiry.enqEmail AS [Email], Enquiry.enqWebsite AS [Website],   " & _
                    "CusType.usrcName AS [Customer Type], Region.usrcName AS [Region],source.usrcName AS [Source],leadtype.usrcName AS [Lead Type], " & _
                    "Priority.usrcName AS [Priority], LeadStage.usrcName AS [Lead Stage], enqRefferredby AS [Referred By],  " & _
                    "T1.tName AS [Team], Employee.empName AS [Assigned To],  " & _
                    "Enquiry.enqPaymentDate AS [Payment Date],  [Payment Mode].usrcName AS [Payment Mode], Enquiry.enqBankName AS [Bank Name],  " & _
                    "Enquiry.enqChequeNo AS [Cheque Number], Enquiry.enqAmountPaid AS [Amount Paid],  " & _
                    "Enquiry.enqPaymentRemark AS [Payment Notes] FROM (((((((((((Enquiry" & _
                    " LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID) " & _
                    " LEFT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID) " & _
                    " LEFT JOIN Employee ON Enquiry.empID = Employee.empID) " & _
                    " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) " & _
                    " LEFT JOIN Customer ON Enquiry.cusID = Customer.cusID)" & _
                    " LEFT JOIN usrChild AS cusType ON Enquiry.enqCustType_usrcID = cusType.usrcID) " & _
                    " LEFT JOIN usrChild AS source ON Enquiry.enqSource_usrcID = source.usrcID) " & _
                    " LEFT JOIN usrChild AS [Payment Mode] ON Enquiry.enqPaymentType_usrcID = [Payment Mode].usrcID) " & _
                    " LEFT JOIN usrChild AS leadtype ON Enquiry.enqType_usrcID = leadtype.usrcID) " & _
                    " LEFT JOIN usrChild AS Priority ON Enquiry.enqPriority_usrcID = Priority.usrcID) " & _
                    " LEFT JOIN usrChild AS LeadStage ON Enquiry.enqStage_usrcID = LeadStage.usrcID) " & _
                    " LEFT JOIN Team AS T1 ON T1.tID = Enquiry.tID " & _
                    " WHERE Enquiry.enqStatus_syscID<>0 " & _
                    lsWhereCriteria

            ' The builder receives the complete SELECT, including its WHERE and level criteria;
            ' GetQuery later combines it with the date conditions added below.
            lc_Qry.BaseQuery = Query

            'Condition for Duration on Lead date
            If dtpFromDate.Checked And dtpToDate.Checked = False Then 'Only from date is checked
                ' The three checks depend only on the two pickers' Checked states and cannot
                ' overlap, so at most two conditions are added and none when neither picker is
                ' checked. Both bounds are inclusive and apply to enqStatusDate, the column shown
                ' as Closure Date.
                lc_Qry.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value)
            End If
            If dtpFromDate.Checked And dtpToDate.Checked Then 'Both are Checked
                lc_Qry.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value)
                lc_Qry.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value)
            End If
            If dtpFromDate.Checked = False And dtpToDate.Checked Then 'Only to date is checked
                lc_Qry.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value)
            End If

            ' ORDER BY is appended only after GetQuery, so it stays at the very end of the text
            ' after whatever the builder produced.
            Query = lc_Qry.GetQuery()
            Query &= " ORDER BY Enquiry.enqID ASC"
            Return Query

        Catch ex As Exception
            ' The error is shown rather than rethrown, and the function then ends without a
            ' Return, so the caller receives Nothing instead of query text.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' Reached only after a caught exception, because the Try block returns on success.
        Me.Cursor = Cursors.Arrow 'Change mouse cursor
    End Function
#End Region

#Region "Daily Opportunity Products Report"

    ''' <summary>
    ''' Returns the product-line version of the closure report: one row per EnquiryProduct with its
    ''' product, brand, model, rate, quantity and amount, plus the parent enquiry's closure, contact
    ''' and assignment details.
    ''' </summary>
    Private Function wf_Query_1502() As String

        Me.Cursor = Cursors.WaitCursor 'Change mouse cursor

        ' Uses the same edition and calling-screen rules as wf_Query_1501, so both reports scope
        ' rows identically; keep the two blocks in step when either changes.
        Dim lsWhereCriteria As String = ""
        Dim lc_Qry As Object
        Dim Query As Object
        lc_Qry = New ClsConditionBuilder
        Query = String.Empty

        Try

            'Add for Level filter
            If lg_Edition = 5 Then
                Select Case CallingFrm
                    Case "My"

                        lsWhereCriteria = " AND Enquiry.empID =" & wl_Title_empID
                        If wl_Title_TeamID <> -1 Then
                            lsWhereCriteria &= " AND Enquiry.tID =" & wl_Title_TeamID
                        End If

                    Case "Coordinator"

                        lsWhereCriteria = " AND Enquiry.empID =" & wl_Title_empID & " "
                        If wl_Title_TeamID <> -1 Then
                            lsWhereCriteria &= " AND Enquiry.tID =" & wl_Title_TeamID
                        End If
                    Case "Team"

                        If wl_Title_empID = 0 Then
                            lsWhereCriteria = " AND Enquiry.tID =" & wl_Title_TeamID & " "
                        Else
                            lsWhereCriteria = " AND Enquiry.tID =" & wl_Title_TeamID
                            lsWhereCriteria = lsWhereCriteria & " AND Enquiry.empID=" & wl_Title_empID & " "
                        End If

                    Case "Adhoc"

                        If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then
                            lsWhereCriteria = lsWhereCriteria & " AND Enquiry.empID=" & wl_Title_empID
                        ElseIf wl_Title_TeamID <> 0 And wl_Title_empID = 0 Then
                            lsWhereCriteria = lsWhereCriteria & " AND Enquiry.tID =" & wl_Title_TeamID
                        Else
                            lsWhereCriteria = lsWhereCriteria & " AND Enquiry.tID =" & wl_Title_TeamID
                            lsWhereCriteria = lsWhereCriteria & " AND Enquiry.empID=" & wl_Title_empID
                        End If

                    Case "Organization"

                        If wl_Title_empID = -1 And wl_Title_TeamID = -1 Then
                            lsWhereCriteria = ""
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID = 0 Then
                            lsWhereCriteria = " AND Enquiry.tID =" & wl_Title_TeamID & " "
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID >= 0 Then
                            lsWhereCriteria = " AND Enquiry.tID =" & wl_Title_TeamID
                            lsWhereCriteria = lsWhereCriteria & " AND Enquiry.empID=" & wl_Title_empID & " "
                        End If
                End Select
            Else
                If wl_Title_empID > 0 Then
                    lsWhereCriteria = " AND Enquiry.empID= " & wl_Title_empID & " "
                End If
            End If

            ' Rows start from EnquiryProduct and left-join Enquiry, but the WHERE test on
            ' Enquiry.enqStatus_syscID drops any product line without a matching enquiry, because
            ' a NULL status fails the <>0 comparison. The fourteen joins need thirteen opening
            ' parentheses. Amount here is the product line's amount, and there is no won amount or
            ' payment data.
            Query = " SELECT Enquiry.enqID AS [Lead No], Enquiry.enqDate AS [Lead Date],   " & _
                    ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Lead Time], " & _
                    " Customer.cusName AS [Customer], Enquiry.enqName AS [Name], " & _
                    " Product.prodName AS [Product Name], Product.prodCode as [Product Code], Brand.bndName AS [Brand], EnquiryProduct.epModel AS [Model]," & _
                    " EnquiryProduct.epDescription AS [Description], EnquiryProduct.epRate AS [Rate], EnquiryProduct.epQuantity AS [Quantity], EnquiryProduct.epAmount AS [Amount], " & _
                    "Enquiry.enqStatusDate AS [Closure Date],sysChild.syscName AS [Closure], Reason.usrcName AS [Reason], " & _
                    "Enquiry.enqStatusRemarks AS [Closure Note], Enquiry.enqContactPerson AS [Contact Person] , Enquiry.enqAddress AS [Address],  Enquiry.enqTelephone AS [Telephone No], Enquiry.enqMoblie AS [Mobile No], " & _
                    "Enquiry.enqEmail AS [Email], Enquiry.enqWebsite AS [Website],   " & _
                    "CusType.usrcName AS [Customer Type],Region.usrcName AS Region,Source.usrcName AS [Source], leadtype.usrcName AS [Lead Type], " & _
                    "Priority.usrcName AS [Priority], LeadStage.usrcName AS [Lead Stage], Enquiry.enqRefferredby AS [Referred By],  " & _
                    "t.tname As [Team], emp.empName AS [Assinged To] " & _
                    " FROM (((((((((((((EnquiryProduct" & _
                    " LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID) " & _
                    " LEFT JOIN Brand ON EnquiryProduct.bndID = Brand.bndID) " & _
                    " LEFT JOIN Enquiry ON EnquiryProduct.enqID = Enquiry.enqID) " & _
                    " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID)" & _
                    " LEFT JOIN Customer ON Enquiry.cusID = Customer.cusID)" & _
                    " LEFT JOIN usrChild AS cusType ON Enquiry.enqCustType_usrcID = cusType.usrcID) " & _
                    " LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID) " & _
                    " LEFT JOIN usrChild AS Reason ON Enquiry.enqReason_usrcID = Reason.usrcID) " & _
                    " LEFT JOIN Team AS t ON Enquiry.tID = t.tID)" & _
                    " LEFT JOIN Employee AS emp ON Enquiry.empID = emp.empID)" & _
                    " LEFT JOIN usrChild AS leadtype ON Enquiry.enqType_usrcID = leadtype.usrcID) " & _
                    " LEFT JOIN usrChild AS Priority ON Enquiry.enqPriority_usrcID = Priority.usrcID) " & _
                    " LEFT JOIN usrChild AS LeadStage ON Enquiry.enqStage_usrcID = LeadStage.usrcID) " & _
                    " LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID " & _
                    " WHERE Enquiry.enqStatus_syscID<>0 " & lsWhereCriteria

            ' As in the per-enquiry report, the level criteria are already inside this base text
            ' before the date conditions are added.
            lc_Qry.BaseQuery = Query

            'Condition for Duration on Lead date
            If dtpFromDate.Checked And dtpToDate.Checked = False Then 'Only from date is checked
                ' The range applies to the parent enquiry's enqStatusDate, which every line of
                ' that enquiry shares, so a range always includes or excludes all lines of one
                ' enquiry together.
                lc_Qry.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value)
            End If
            If dtpFromDate.Checked And dtpToDate.Checked Then 'Both are Checked
                lc_Qry.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value)
                lc_Qry.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value)
            End If
            If dtpFromDate.Checked = False And dtpToDate.Checked Then 'Only to date is checked
                lc_Qry.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value)
            End If

            Query = lc_Qry.GetQuery()
            ' Sorting by enquiry number alone leaves the order of product lines within one enquiry
            ' to the database.
            Query &= " ORDER BY Enquiry.enqID ASC"
            Return Query

        Catch ex As Exception
            ' As in wf_Query_1501, a failure shows the message and returns Nothing.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow 'Change mouse cursor
    End Function
#End Region
#End Region

End Class
