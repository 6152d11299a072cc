' Builds one of many fixed SQL reports and shows its rows in the ultragrdReports grid, choosing
' the report from the Tag string of the node selected in tvReports. Most reports start from a
' hard-coded SELECT and add an employee or team restriction chosen from CallingFrm and the user or
' title IDs. The text then goes to a ClsConditionBuilder, which adds optional date bounds from the
' dtpFromDate and dtpToDate checkboxes. The builder's text, plus an ORDER BY, is run by
' clsDataStore.Access.FillStatement, and the result becomes the grid's DataSource. Any exception
' on that path is caught and shown in a message box.
Partial Public Class frmReports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads shared state only: the tree selection, lg_Edition, CallingFrm, gl_EmpID,
    ''' wl_Title_empID, wl_Title_TeamID and the two date pickers. Its one output is a new DataSource
    ''' on the grid, plus a column format for some reports. A Tag that matches no case leaves the
    ''' grid as it was. For builder-based reports the call order matters. BaseQuery is set first,
    ''' Add calls follow, and GetQuery is read last, because the ORDER BY is appended to the text
    ''' GetQuery returns and must follow every condition the builder adds.
    ''' </summary>
    Private Sub wp_Query_2()
        'Name Query Managing global usage of predefine queries on thier case, to avoid writing the same query in each case
        Dim str As String
        Dim NodeCode As String
        ' The filter strings are set per case from CallingFrm and appended to the base SELECT.
        ' Each one starts with WHERE or AND, depending on whether that case's base text already
        ' ends in a WHERE clause. An empty string means no row restriction.
        Dim cond As String, dtfilter As String, colfilter As String
        Dim TypeFilter As String, LikeFilter As String, StageFilter As String
        Dim TypeFilter2 As String
        Dim EnqFilter As String, FupFilter As String, WonFilter As String
        ' CBuilder is assigned a new ClsConditionBuilder inside each case that uses it, so date
        ' conditions added for one report never carry into the next call of this method.
        Dim CBuilder As ClsConditionBuilder
        ' Condbuilder is used only by node 33, which gives it a base query and no conditions.
        Dim Condbuilder As ClsConditionBuilder
        Dim ConditionString As String, ConditionString2 As String
        ' ConditionBuilder2 is used only by node 15. It gets one condition and no BaseQuery, and
        ' its output is wrapped by hand into an OR clause with a null test.
        Dim ConditionBuilder2 As ClsConditionBuilder


        'This function fills the query in ultragrid depend upon value of the combo selecetd. 
        Try
            'here we will note down the code of coordinates selected from the combo
            NodeCode = CStr(tvReports.SelectedNode.Tag)

            'Select the case according to query and thier code.
            Select Case NodeCode

                ' Lists user-maintained lookup values: each usrChild row with the name of its
                ' usrParent group, sorted by group and then by value. Which groups are shown, and
                ' whether an IsActive column appears, depend on lg_Edition. Editions 1 and 6 get
                ' two columns and every other edition gets three, so a grid layout saved for one
                ' edition may not match another.
                Case Is = "2"

                    ' Editions 1 and 6 hide parent IDs 1–3, 5–8 and 13–16. Editions 2 and 3 hide
                    ' the same set except 2. Edition 4 hides only 13 and 14. Any other edition
                    ' value hides nothing. A new internal parent group must be added by hand to
                    ' each NOT IN list that should hide it.
                    Select Case lg_Edition
                        Case 1, 6   '1 for Demo (view is not available in demo version), 
                            '6 for export (not available)
                            str = " SELECT usrParent.usrpName as [Type], usrChild.usrcName as [Name] " & _
                            "FROM usrChild  " & _
                            "INNER JOIN usrParent ON usrChild.usrpID = usrParent.usrpId  " & _
                            "WHERE usrParent.usrpID NOT IN(1,2,3,5,6,7,8,13,14,15,16) " & _
                            "ORDER BY usrpName,usrcName "

                            'these types are internally used and not by user
                            'which are
                            '1 for type
                            '2 for country
                            '3 for state
                            '5 for priority
                            '6 for file type (MA: no filetype in the database, its only in the combo which are not exported, the entered file type value is stored in elrdName nd eafilename column of enquirylink and enquiryattachment respectively)
                            '7 for method.
                            '8 for user type
                            '13 for followup
                            '14 for order
                            '15 for enquiry close
                            '16 cancel order (for cancelation reason of an order created if an enq in the lead closed as won)

                        Case 2, 3   '2 for UK
                            '3 for traveller
                            str = " SELECT usrParent.usrpName as [Type], usrChild.usrcName as [Name]," & _
                            "usrChild.usrcIsActive AS [IsActive] " & _
                            "FROM usrChild  " & _
                            "INNER JOIN usrParent ON usrChild.usrpID = usrParent.usrpId  " & _
                            "WHERE usrParent.usrpID NOT IN(1,3,5,6,7,8,13,14,15,16) " & _
                            "ORDER BY usrpName,usrcName "
                            'these types are internally used and not by user
                            'which are
                            '1 for type (MA: cant delete)
                            '2 for country (MA: cant delete)(so cost is not exported)
                            '3 for state (MA: cant delete)(so cost is not exported)
                            '5 for priority (MA: cant delete)
                            '6 for file type (MA: no filetype in the database, its only in the combo which are not exported, the entered file type value is stored in elrdName nd eafilename column of enquirylink and enquiryattachment respectively)
                            '7 for method.
                            '8 for user type
                            '13 for followup
                            '14 for order
                            '15 for enquiry close
                            '16 cancel order (for cancelation reason of an order created if an enq in the lead closed as won)

                        Case 4
                            ' Edition 4 keeps the IsActive column and excludes far fewer groups
                            ' than editions 1, 2, 3 and 6, so groups such as 1, 2 and 3 do appear
                            ' in its report.
                            str = " SELECT usrParent.usrpName as [Type], usrChild.usrcName as [Name]," & _
                            "usrChild.usrcIsActive AS [IsActive] " & _
                            "FROM usrChild  " & _
                            "INNER JOIN usrParent ON usrChild.usrpID = usrParent.usrpId  " & _
                            "WHERE usrParent.usrpID NOT IN(13,14) " & _
                            "ORDER BY usrpName,usrcName "
                            'these types are internally used and not by user
                            'which are'
                            '13 for followup
                            '14 for order
                        Case Else
                            ' Fallback for any edition value not matched above. There is no WHERE
                            ' clause, so every usrChild row joined to its parent is listed,
                            ' including the groups that the other editions hide.
                            str = " SELECT usrParent.usrpName as [Type], usrChild.usrcName as [Name]," & _
                           "usrChild.usrcIsActive AS [IsActive] " & _
                           "FROM usrChild  " & _
                           "INNER JOIN usrParent ON usrChild.usrpID = usrParent.usrpId  " & _
                           "ORDER BY usrpName, usrcName "

                    End Select

                    ' All four edition branches share this one call, so whichever SELECT was
                    ' chosen decides the grid's columns through its AS aliases.
                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(str)

                Case "3"


                    ' Products with their type name from usrChild. The LEFT JOIN keeps a product
                    ' whose prodType_usrcID matches no usrChild row, and shows it with an empty
                    ' Type. No caller or date filter applies, so every product is listed, ordered
                    ' by name.
                    str = " SELECT prod.prodName as [Name], uc.usrcName AS [Type], prod.prodCode as [Code], prod.prodHSNCode AS [HSN Code], " & _
                   " prod.prodPrice as [Price], prod.prodDescription as [Description], prod.prodIsActive AS IsActive " & _
                     "FROM Product prod LEFT JOIN usrChild uc ON uc.usrcID = prod.prodType_usrcID " & _
                    " ORDER BY prod.prodName "

                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(str)

                Case "4"
                    ' Customer master list with region and customer type, both resolved from
                    ' usrChild through two aliases of the same table. Both joins are LEFT, so a
                    ' customer with a missing region or type still appears with blanks. The
                    ' parentheses group the first join before the second is applied, and any added
                    ' join needs another opening parenthesis after FROM.
                    str = "SELECT Customer.cusName AS [Name],Customer.cusContactPerson as [Contact Person], " & _
                    " Customer.cusAddress AS [Address], " & _
                    " Customer.cusEmail AS [Email], Customer.cusWebsite AS [Website], Customer.cusTax AS [Tax No], Customer.cusTelNo AS [Telephone], Customer.cusMobileNo AS [Mobile No], Customer.cusFaxNo AS [Fax No], " & _
                    " Region.usrcName as [Region], " & _
                    " CustomerType.usrcName as [Customer Type],Customer.cusRemarks AS [Notes],cusIsActive AS IsActive " & _
                    "FROM (Customer LEFT JOIN usrChild AS Region ON Customer.cusRegion_usrcID = Region.usrcID) " & _
                    " LEFT JOIN usrChild AS CustomerType ON Customer.cusType_usrcID = CustomerType.usrcID " & _
                    "ORDER BY Customer.cusName"

                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(str)

                Case "5"    'case for employees
                    ' Employee list with profile and designation names. Neither the date pickers
                    ' nor CallingFrm are read, so every caller sees the same full list, ordered by
                    ' name.
                    str = "SELECT Employee.empName AS Name, Employee.empAddress AS Address, " & _
                    " Employee.empTelNo AS Telephone,empMobileNo AS [Mobile], Employee.empEmail AS Email, " & _
                    " ucDesignation.usrcName AS [Designation], " & _
                    " Employee.empMonthlyTarget AS [Monthly Target], " & _
                    " empJoinDate AS [Joining Date],empLeaveDate AS [Leaving Date], empLoginID as [Login Name], " & _
                    " Profile.profName AS Profile,empRemarks AS [Notes],empIsActive AS [IsActive]" & _
                    " FROM (Employee LEFT JOIN Profile ON Employee.profID = Profile.profID) LEFT JOIN usrChild AS ucDesignation ON Employee.empDesignation_usrcID= ucDesignation.usrcID " & _
                    " ORDER BY Employee.empName"

                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(str)
                Case "6"

                    ' Teams with their type and owning employee. The LEFT JOINs keep a team whose
                    ' owner or type is missing, and the list is sorted by team name.
                    str = " SELECT Team.tName As [Team Name], ucType.usrcName AS [Type], Team.tCreatedDate As [Created On], Employee.empName As Owner, tRemarks AS [Notes],tIsActive AS [IsActive] " & _
                    " FROM (Team LEFT JOIN Employee ON Team.empID = Employee.empID) " & _
                    " LEFT JOIN usrChild AS ucType ON ucType.usrcID= Team.tType_usrcID " & _
                    " ORDER BY Team.tName "

                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(str)

                ' Node 7 has no statements, so selecting it runs no query and the grid keeps its
                ' previous rows.
                Case "7"

                ' Lists employees by their last login, with a computed day count, sorted ascending
                ' so the oldest last-login dates come first.
                Case "33"
                    '((Name Permanent Query))
                    'Last Login Status as list
                    colfilter = ""
                    Condbuilder = New ClsConditionBuilder()
                    ' The [No. of Days] expression is produced by ClsFieldParser.datediffformat
                    ' with a day interval, between empLastLoginDate and the value of
                    ' ClsValueParser.GetdbDate. The count is therefore worked out per row inside
                    ' the SQL text rather than in this code.
                    str = "SELECT empName AS [Employee Name]," & _
                    " empLastLoginDate AS [Last Login Date]," & ClsFieldParser.datediffformat _
                    (ClsFieldParser.DateInterval.day, "empLastLoginDate", ClsValueParser.GetdbDate) & " AS [No. of Days] " & _
                    " FROM Employee"


                    ' The builder gets the base query but no Add calls, so the date pickers have
                    ' no effect on this report.
                    Condbuilder.BaseQuery = str
                    ConditionString = Condbuilder.GetQuery

                    ' colfilter is set to an empty string above and not changed in this case, so
                    ' only the ORDER BY is added to the builder's output.
                    ConditionString = ConditionString & colfilter & " Order by empLastLoginDate ASC"

                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(ConditionString)


                ' Lead list with every lookup name resolved. The row restriction depends first on
                ' lg_Edition and then on CallingFrm, and the date pickers then bound enqDate.
                ' Column 19 of the result receives a display format after binding.
                Case "8"
                    'This case for Lead
                    EnqFilter = ""
                    CBuilder = New ClsConditionBuilder()
                    cond = String.Empty
                    'modification for Infra and tele
                    If lg_Edition = 5 Then
                        Select Case CallingFrm

                            Case Is = "My"
                                EnqFilter = " WHERE Enquiry.empID =" & wl_Title_empID
                            ' Coordinator builds exactly the same restriction as My: leads of the
                            ' title employee.
                            Case "Coordinator"
                                EnqFilter = " WHERE Enquiry.empID =" & wl_Title_empID
                            Case "Team"
                                ' Team always restricts by team, and an employee ID of 0 adds no
                                ' employee test. Example: TeamID 4 with empID 0 gives " WHERE
                                ' Enquiry.tID =4"; with empID 9 it gives " WHERE Enquiry.tID =4
                                ' AND Enquiry.empID=9".
                                If wl_Title_empID = 0 Then
                                    EnqFilter = " WHERE Enquiry.tID =" & wl_Title_TeamID
                                Else
                                    EnqFilter = " WHERE Enquiry.tID =" & wl_Title_TeamID
                                    EnqFilter = EnqFilter & " AND Enquiry.empID=" & wl_Title_empID
                                End If

                            Case "Organization"
                                ' Organization has three levels. When both IDs are 0 there is no
                                ' filter. When only the employee ID is 0 the filter is by team.
                                ' Otherwise it is one employee in one team. A nonzero employee
                                ' with team 0 reaches the last branch and produces "tID =0 AND
                                ' empID=…".
                                If wl_Title_empID = 0 And wl_Title_TeamID = 0 Then
                                    EnqFilter = ""
                                ElseIf wl_Title_empID = 0 Then
                                    EnqFilter = " WHERE Enquiry.tID =" & wl_Title_TeamID
                                Else
                                    EnqFilter = " WHERE Enquiry.tID =" & wl_Title_TeamID
                                    EnqFilter = EnqFilter & " AND Enquiry.empID=" & wl_Title_empID
                                End If
                        End Select
                    Else



                        'filter is added for elements depends on modules and depends upon tiles present form which it called.

                        Select Case CallingFrm

                            Case Is = "My"

                                ' Outside edition 5, My limits leads to the signed-in employee,
                                ' and Organization, like any other CallingFrm value, leaves the
                                ' list unrestricted.
                                EnqFilter = " WHERE Enquiry.empID= " & gl_EmpID & " "

                            Case "Organization"

                                EnqFilter = ""

                        End Select

                    End If
                    'end if for Infra and Tele

                    str = " SELECT Enquiry.enqID AS [Lead No], " & _
                    "Enquiry.enqDate AS [Lead Date], Enquiry.enqTime AS [Lead Time], " & _
                    " Customer.cusName AS [Customer],Enquiry.enqName AS [Name], " & _
                    " Enquiry.enqContactPerson AS [Contact Person], Enquiry.enqAddress AS [Address], Enquiry.enqTelephone as [Telephone], Enquiry.enqMoblie AS [Mobile], " & _
                    " Enquiry.enqEmail AS [Email], Enquiry.enqWebsite AS [Website], CustomerType.usrcName AS [Customer Type], Region.usrcName AS [Region], " & _
                    " Source.usrcName AS [Source], Priority.usrcName AS [Priority], " & _
                    " Enquiry.enqRefferredBy AS [Refferred By],Enquiry.enqAttendedBy AS [Attended By], Enquiry.enqAmount AS [Amount], " & _
                    " Enquiry.enqNextFupDate AS [Next Followup Date], Enquiry.enqNextFupTime AS [Next Followup Time], " & _
                    " Enquiry.enqNextFupRemarks AS [Next Followup Notes], " & _
                    " Enquiry.enqRemindOn AS [Remind On], Status.syscName AS [Closure], Enquiry.enqRemarks AS [Notes], EnquiryType.usrcName AS [Lead Type], " & _
                    " Enquiry.enqClosureDate AS [Tentative Closure], Employee.empName AS [Assigned To], T1.tName AS [Team], Stage.usrcName AS [Lead Stage] " & _
                    "FROM ((((((((((Enquiry " & _
                    "LEFT JOIN Employee ON Enquiry.empID = Employee.empID) " & _
                    " LEFT JOIN sysChild AS Status ON Enquiry.enqStatus_syscID = Status.syscID) " & _
                    " LEFT JOIN usrChild AS EnquiryType ON Enquiry.enqType_usrcID = EnquiryType.usrcID) " & _
                    " LEFT JOIN usrChild AS CustomerType ON Enquiry.enqCustType_usrcID = CustomerType.usrcID) " & _
                    " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) " & _
                    " LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID) " & _
                    " LEFT JOIN usrChild AS Stage ON Enquiry.enqStage_usrcID = Stage.usrcID) " & _
                    " LEFT JOIN Customer ON Enquiry.cusID = Customer.cusID) LEFT JOIN usrChild AS Priority ON Enquiry.enqPriority_usrcID = Priority.usrcID) " & _
                    " LEFT JOIN TeamEmployee AS Te ON Te.empID = Enquiry.empID) " & _
                    " LEFT JOIN Team AS T1 ON T1.tID = Te.tID " & EnqFilter

                    ' EnqFilter sits at the very end of the FROM chain, so the base text reaches
                    ' the builder either ending in a WHERE clause or with none at all. The
                    ' TeamEmployee join gives one row per team membership. A lead whose employee
                    ' belongs to two teams therefore appears twice, once per team name.
                    CBuilder.BaseQuery = str

                    ' The three checks cover every checkbox combination except both unchecked,
                    ' which adds no date condition. Example: with From value F checked and To
                    ' unchecked, only enqDate >= F is added. With both checked and To value T,
                    ' enqDate >= F and enqDate <= T are added, an inclusive range.
                    If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                        CBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                        ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                    End If
                    ' Both-checked branch: the lower and upper bounds go into the same builder as
                    ' two separate Add calls, in the order lower then upper.
                    If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                        CBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                      ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        CBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
                        ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If

                    ' To-only branch: just the upper bound, so every lead up to and including the
                    ' To value is kept, however old.
                    If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                        CBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
                    ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If
                    ' The text GetQuery returns is treated as the complete statement: base SELECT,
                    ' caller filter and any date bounds. Only the sort order is added after it.
                    cond = CBuilder.GetQuery
                    cond = cond & " Order by EnqID ASC"


                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(cond)
                    ' Index 19, counting Lead No as 0, is [Next Followup Time] in this SELECT. The
                    ' .NET format shows day/month/year with a 12-hour clock and an AM/PM
                    ' designator. The index is positional, so adding or removing a column before
                    ' it moves the format onto a different column.
                    ultragrdReports.DisplayLayout.Bands(0).Columns(19).Format = "dd/MM/yyyy hh:mm:ss tt"

                ' Followups with their lead, customer, region, followup type, employee and team.
                ' The date range applies to fupDate, the followup's own date.
                Case "9"    'This case for followup

                    CBuilder = New ClsConditionBuilder()
                    cond = String.Empty
                    FupFilter = ""

                    Select Case CallingFrm

                        Case Is = "My"

                            ' My selects followups through a subquery on the lead's owner.
                            ' Followups logged by someone else on the user's leads are therefore
                            ' included, and followups the user logged on other people's leads are
                            ' not.
                            FupFilter = " WHERE Followup.enqID In (SELECT enqid FROM Enquiry WHERE Empid =" & _
                            gl_EmpID & ") "

                        Case "Organization"

                            FupFilter = ""

                    End Select

                    ' The team here comes from the employee on the Followup row, not the lead's
                    ' employee, joined through TeamEmployee. An employee in several teams repeats
                    ' each of their followups once per team.
                    str = "SELECT Followup.enqID AS [Lead No], Customer.cusName AS [Customer], Enquiry.enqName AS [Name],enqAddress AS [Address],enqTelephone AS [Telephone],enqMoblie AS [Mobile],enqEmail AS [Email], " & _
                    " Region.usrcName AS Region, Followup.fupDate AS [Followup Date], Followup.fupTime AS [Followup Time], FollowupType.usrcName AS [Followup Type], " & _
                    " Followup.fupRemarks AS [Followup Notes], " & _
                    " Followup.fupNextDate AS [Next Followup Date], Followup.fupNextTime AS [Next Followup Time], " & _
                    " Followup.fupNextRemarks AS [Next Followup Notes],Employee.empName AS [Assigned To], " & _
                    " T1.tName AS [Team] " & _
                    " FROM ((((((Followup LEFT JOIN Employee ON Followup.empID = Employee.empID) " & _
                    " LEFT JOIN Enquiry ON Followup.enqID = Enquiry.enqID) " & _
                    " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) " & _
                    " LEFT JOIN Customer ON Enquiry.cusID = Customer.cusID) LEFT JOIN usrChild AS FollowupType ON Followup.fupType_usrcID = FollowupType.usrcID) " & _
                    " LEFT JOIN TeamEmployee AS Te ON Te.empID = Followup.empID) " & _
                    " LEFT JOIN Team AS T1 ON T1.tID = Te.tID " & FupFilter


                    CBuilder.BaseQuery = str

                    ' Same three-way picker logic as node 8, applied to fupDate instead of
                    ' enqDate.
                    If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                        CBuilder.Add("fupDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                         ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                    End If
                    If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                        CBuilder.Add("fupDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                      ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        CBuilder.Add("fupDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
                        ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If

                    If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                        CBuilder.Add("fupDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
                    ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If

                    cond = CBuilder.GetQuery
                    ' Sorted by lead number only, so the followups of one lead are grouped
                    ' together, but their order within that lead is left to the database.
                    cond = cond & " ORDER BY Followup.enqID ASC"


                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(cond)

                ' Closed leads. The base WHERE keeps rows whose enqStatus_syscID is not 0, which
                ' is why this case's caller filter starts with AND. The status and reason names
                ' come from sysChild and usrChild, and payment fields are included.
                Case "10"   'This is second case for closed inquiry

                    CBuilder = New ClsConditionBuilder()
                    cond = String.Empty
                    StageFilter = ""

                    Select Case CallingFrm

                        Case Is = "My"

                            ' StageFilter restricts by employee, tested on Employee.empID from the
                            ' LEFT JOIN. A lead whose employee row is missing has a null there and
                            ' drops out under My.
                            StageFilter = "  AND Employee.empID=" & gl_EmpID & " "

                        Case "Organization"

                            StageFilter = ""

                    End Select


                    ' Columns combine closure data (status, reason, closure date and notes) with
                    ' payment data (date, mode, bank, cheque, amount paid). Payment Mode is a
                    ' bracketed alias of usrChild because its name contains a space.
                    str = " SELECT Enquiry.enqID AS [Lead No], Enquiry.enqDate AS [Lead Date], " & _
                    " Enquiry.enqTime AS [Lead Time]," & _
                    " Customer.cusName AS [Customer],Enquiry.enqName AS [Name], " & _
                    " Enquiry.enqContactPerson AS [Contact Person] , Enquiry.enqAddress AS [Address], " & _
                    " Enquiry.enqTelephone AS [Telephone No]," & _
                    " Enquiry.enqMoblie AS [Mobile No]," & _
                    " Enquiry.enqEmail AS [Email]," & _
                    " Enquiry.enqWebsite AS [Website], " & _
                    "  CusType.usrcName AS [Customer Type],source.usrcName AS [Source]," & _
                    " sysChild.syscName AS Closure, " & _
                    " usrChild.usrcName AS Reason, Enquiry.enqStatusDate AS [Closure Date] ," & _
                    "enqRefferredby AS [Referred By], " & _
                    " Enquiry.enqStatusRemarks AS [Closure Notes]," & _
                    " Employee.empName AS [Assigned To], T1.tName AS [Team], " & _
                    " Enquiry.enqAmount AS [Amount],Enquiry.enqBookedAmount AS [Won Amount], " & _
                    " Enquiry.enqIncentive AS Incentive, Region.usrcName AS Region," & _
                    " Enquiry.enqPaymentDate AS [Payment Date], " & _
                    " [Payment Mode].usrcName AS [Payment Mode]," & _
                    " Enquiry.enqBankName AS [Bank Name]," & _
                    " Enquiry.enqChequeNo AS [Cheque Number]," & _
                    " Enquiry.enqAmountPaid AS [Amount Paid]," & _
                    " Enquiry.enqPaymentRemark AS [Payment Notes]" & _
                    " FROM (((((((((Enquiry" & _
                    " LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID) " & _
                    " LEFT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID) " & _
                    " LEFT JOIN Employee ON Enquiry.empID = Employee.empID) " & _
                    " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) " & _
                    " LEFT JOIN Customer ON Enquiry.cusID = Customer.cusID) LEFT JOIN usrChild AS cusType ON Enquiry.enqCustType_usrcID = cusType.usrcID) " & _
                    " LEFT JOIN usrChild AS source ON Enquiry.enqSource_usrcID = source.usrcID) " & _
                    " LEFT JOIN usrChild AS [Payment Mode] ON Enquiry.enqPaymentType_usrcID = [Payment Mode].usrcID) " & _
                    " LEFT JOIN TeamEmployee AS Te ON Te.empID = Enquiry.empID) " & _
                    " LEFT JOIN Team AS T1 ON T1.tID = Te.tID " & _
                    " WHERE Enquiry.enqStatus_syscID<>0 " & _
                     StageFilter

                    CBuilder.BaseQuery = str

                    ' Dates bound enqStatusDate, the closure date shown in the grid. Rows whose
                    ' enqStatusDate is null fail any bound once either picker is checked.
                    If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                        CBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                         ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                    End If
                    If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                        CBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                      ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        CBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
                        ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If

                    If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                        CBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
                    ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If
                    cond = CBuilder.GetQuery
                    cond = cond & " ORDER BY Enquiry.enqID ASC"
                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(cond)


                ' Product lines of leads, read from EnquiryProduct, one grid row per product line.
                ' The LEFT JOIN to Enquiry keeps a line whose lead is missing, with empty lead
                ' columns, but under My such a line fails the empID test.
                Case "29"
                    CBuilder = New ClsConditionBuilder()

                    LikeFilter = ""

                    Select Case CallingFrm

                        Case Is = "My"

                            LikeFilter = " WHERE Enquiry.empID =" & _
                            gl_EmpID & " "

                        Case "Organization"

                            LikeFilter = ""

                    End Select

                    ' Brand, model, rate, quantity and amount come from the product line, while
                    ' customer, region, source and status come from its lead. A lead with several
                    ' lines repeats its lead columns on each row.
                    str = " SELECT Enquiry.enqID AS [Lead No], Customer.cusName AS [Customer], " & _
                    "Enquiry.enqName AS [Name], " & _
                    " Enquiry.enqContactPerson AS [Contact Person] , Enquiry.enqAddress AS [Address], " & _
                    " Enquiry.enqTelephone AS [Telephone No]," & _
                    " Enquiry.enqMoblie AS [Mobile No]," & _
                    " Enquiry.enqEmail AS [Email]," & _
                    " Enquiry.enqWebsite AS [Website], " & _
                    " CusType.usrcName AS [Customer Type],Product.prodName AS [Product Name]," & _
                    " Brand.bndName AS [Brand]," & _
                    " EnquiryProduct.epModel AS [Model], EnquiryProduct.epRate AS Rate, " & _
                    " EnquiryProduct.epQuantity AS Qty, " & _
                    " EnquiryProduct.epAmount AS Amount, Enquiry.enqStatusDate AS [Closure Date], " & _
                    " Region.usrcName AS Region,Source.usrcName AS [Source],enqRefferredby AS [Referred By],sysChild.syscName AS Closure " & _
                    " FROM (((((((EnquiryProduct LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID) " & _
                    " LEFT JOIN Brand ON EnquiryProduct.bndID = Brand.bndID) " & _
                    " LEFT JOIN Enquiry ON EnquiryProduct.enqID = Enquiry.enqID) " & _
                    " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) LEFT JOIN Customer ON Enquiry.cusID = Customer.cusID) LEFT JOIN usrChild AS cusType ON Enquiry.enqCustType_usrcID = cusType.usrcID) " & _
                    " LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID) " & _
                    " LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID " & LikeFilter

                    CBuilder.BaseQuery = str

                    ' Dates bound the lead's enqStatusDate rather than any product date. With a
                    ' range set, lines of leads that have no status date are left out.
                    If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                        CBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                         ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                    End If
                    If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                        CBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                      ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        CBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
                        ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If

                    If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                        CBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
                    ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If

                    cond = CBuilder.GetQuery
                    cond = cond & " ORDER BY Enquiry.enqID ASC"
                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(cond)

                ' Won orders: product lines from OrderProduct whose lead has enqStatus_syscID
                ' equal to 1, with employee and team attached.
                Case "11"   'This case for won

                    CBuilder = New ClsConditionBuilder()

                    WonFilter = ""

                    Select Case CallingFrm

                        Case Is = "My"

                            ' WonFilter begins with AND because the base SELECT already ends with
                            ' the status WHERE clause.
                            WonFilter = " AND Enquiry.empID= " & gl_EmpID & " "

                        Case "Organization"

                            WonFilter = ""

                    End Select

                    ' The Region and Source joins are nested inside the parenthesised Enquiry
                    ' join, so both resolve against Enquiry before that block attaches to
                    ' OrderProduct on enqID. Moving them outside would change the grouping the
                    ' parentheses express.
                    str = " SELECT Enquiry.enqID AS [Lead No],Customer.cusName AS [Customer], " & _
                     "Enquiry.enqName AS [Name], Enquiry.enqContactPerson AS [Contact Person] ," & _
                     " Enquiry.enqAddress AS [Address], " & _
                     " Enquiry.enqTelephone AS [Telephone No]," & _
                     " Enquiry.enqMoblie AS [Mobile No]," & _
                     " Enquiry.enqEmail AS [Email]," & _
                     " Enquiry.enqWebsite AS [Website], " & _
                     " CusType.usrcName AS [Customer Type],Product.prodName AS [Product Name]," & _
                     " Brand.bndName AS [Brand]," & _
                     " OrderProduct.opModel AS [Model], OrderProduct.opRate AS Rate, " & _
                     " OrderProduct.opQuantity AS Qty, OrderProduct.opAmount AS Amount," & _
                     "Enquiry.enqStatusDate AS [Won Date], Region.usrcName AS Region," & _
                     "Source.usrcName AS [Source],enqRefferredby AS [Referred By]," & _
                     "Emp.empName AS [Assigned To], T1.tName AS [Team] " & _
                     " FROM (((((((OrderProduct LEFT JOIN Product ON OrderProduct.prodID = Product.prodID) " & _
                     "LEFT JOIN Brand ON OrderProduct.bndID = Brand.bndID) " & _
                     "LEFT JOIN ((Enquiry " & _
                     " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) " & _
                     "LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID) ON OrderProduct.enqID = Enquiry.enqID) " & _
                     "LEFT JOIN Customer ON Enquiry.cusID = Customer.cusID) " & _
                     "LEFT JOIN usrChild AS cusType ON Enquiry.enqCustType_usrcID = cusType.usrcID)" & _
                     " LEFT JOIN Employee AS Emp ON Enquiry.empID = Emp.empID) " & _
                     " LEFT JOIN TeamEmployee AS Te ON Te.empID = Enquiry.empID) " & _
                     " LEFT JOIN Team AS T1 ON T1.tID = Te.tID  " & _
                     "WHERE Enquiry.enqStatus_syscID=1 " & _
                      WonFilter

                    CBuilder.BaseQuery = str


                    ' Dates bound enqStatusDate, which this report shows as [Won Date].
                    If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                        CBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                         ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                    End If
                    If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                        CBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                      ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        CBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
                        ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If

                    If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                        CBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
                    ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If

                    cond = CBuilder.GetQuery
                    cond = cond & " ORDER BY Enquiry.enqID ASC"
                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(cond)


                ' Lead attachments with file type, notes and team. The date range applies to
                ' eaDate, the attachment's date. LikeFilter is a WHERE fragment because the base
                ' text has no WHERE clause.
                Case "12"

                    CBuilder = New ClsConditionBuilder()

                    LikeFilter = ""

                    Select Case CallingFrm

                        Case Is = "My"

                            LikeFilter = " WHERE Enquiry.empID= " & gl_EmpID & " "

                        Case "Organization"

                            LikeFilter = ""

                    End Select

                    ' The column aliased [Customer] is enqName from the lead, not a Customer-table
                    ' name; this case does not join Customer.
                    str = "SELECT EnquiryAttachment.enqID AS [Lead No],enqName AS [Customer], " & _
                         " EnquiryAttachment.eaFileName AS [File Name]," & _
                         " EnquiryAttachment.eaDate As [Date], usrChild.usrcName As [File Type], EnquiryAttachment.eaRemarks AS [Notes]," & _
                    " T1.tName AS [Team] " & _
                    " FROM (((EnquiryAttachment LEFT JOIN Enquiry ON EnquiryAttachment.enqID = Enquiry.enqID) LEFT JOIN usrChild ON EnquiryAttachment.eaType_usrcID = usrChild.usrcID) " & _
                    " LEFT JOIN TeamEmployee AS Te ON Te.empID = Enquiry.empID) " & _
                    " LEFT JOIN Team AS T1 ON T1.tID = Te.tID " & LikeFilter

                    CBuilder.BaseQuery = str
                    If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                        CBuilder.Add("eaDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                         ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                    End If
                    If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                        CBuilder.Add("eaDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                      ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        CBuilder.Add("eaDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
                        ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If

                    If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                        CBuilder.Add("eaDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
                    ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If

                    cond = CBuilder.GetQuery

                    ' Sorted descending, so the highest lead numbers come first and attachments of
                    ' one lead stay together.
                    cond = cond & " order by EnquiryAttachment.enqID desc"

                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(cond)

                ' Lead links with file path, file name and type. No CallingFrm filter is applied,
                ' so My and Organization see the same rows, limited only by elDate when a picker
                ' is checked.
                Case "13"

                    CBuilder = New ClsConditionBuilder()

                    str = "SELECT EnquiryLink.enqID AS [Lead No],enqName AS [Customer], " & _
                         " EnquiryLink.elFilePath AS [File Path], EnquiryLink.elFileName AS [File Name], " & _
                         " EnquiryLink.elDate AS [Date], usrChild.usrcName AS [File Type], EnquiryLink.elRemarks AS [Remarks]" & _
                    " FROM (EnquiryLink LEFT JOIN Enquiry ON EnquiryLink.enqID = Enquiry.enqID) " & _
                    " LEFT JOIN usrChild ON EnquiryLink.elType_usrcID = usrChild.usrcID "

                    CBuilder.BaseQuery = str
                    If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                        CBuilder.Add("elDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                         ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                    End If
                    If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                        CBuilder.Add("elDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                      ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        CBuilder.Add("elDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
                        ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If

                    If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                        CBuilder.Add("elDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
                    ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If

                    cond = CBuilder.GetQuery

                    cond = cond & " order by EnquiryLink.enqID desc"

                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(cond)


                ' Product lines per lead, starting from a RIGHT JOIN so every EnquiryProduct row
                ' is kept even when its lead is absent. Product code and description come from the
                ' Product table rather than the line.
                Case "14"   'This case for lead product

                    CBuilder = New ClsConditionBuilder()

                    LikeFilter = ""

                    Select Case CallingFrm

                        Case Is = "My"

                            LikeFilter = " WHERE Enquiry.empID= " & gl_EmpID & " "

                        Case "Organization"

                            LikeFilter = ""

                    End Select

                    str = " SELECT Enquiry.enqID AS [Lead No], Enquiry.enqDate AS [Date], " & _
                    " Customer.cusName AS [Customer], Enquiry.enqName AS [Name], Product.prodName AS [Product Name], Brand.bndName AS [Brand], " & _
                    " EnquiryProduct.epModel AS [Model],Product.Prodcode as [Product Code],ProdDescription as [Description], " & _
                    " EnquiryProduct.epRate AS Rate, EnquiryProduct.epQuantity AS Qty, " & _
                    " EnquiryProduct.epAmount AS Amount, Region.usrcName AS Region,Source.usrcName AS [Source], " & _
                    " Enquiry.enqContactPerson AS [Contact Person], Enquiry.enqAddress AS [Address], " & _
                    " Enquiry.enqTelephone AS [Telephone], Enquiry.enqMoblie AS [Mobile],Emp.empName AS [Assigned To], T1.tName AS [Team] " & _
                    " FROM ((((((((Enquiry RIGHT JOIN EnquiryProduct ON Enquiry.enqID = EnquiryProduct.enqID) " & _
                    " LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID) " & _
                    " LEFT JOIN Brand ON EnquiryProduct.bndID = Brand.bndID) " & _
                    " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID)" & _
                    " LEFT JOIN Customer ON Enquiry.cusID = Customer.cusID)" & _
                    " LEFT JOIN Employee AS Emp ON Enquiry.empID = Emp.empID) " & _
                    " LEFT JOIN TeamEmployee AS Te ON Te.empID = Enquiry.empID) " & _
                    " LEFT JOIN Team AS T1 ON T1.tID = Te.tID " & LikeFilter

                    CBuilder.BaseQuery = str

                    ' Dates bound enqDate, the lead date, so every product line of a lead shares
                    ' the same date test.
                    If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                        CBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                         ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                    End If
                    If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                        CBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                      ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        CBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
                        ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If

                    If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                        CBuilder.Add("enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
                    ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If

                    cond = CBuilder.GetQuery

                    cond = cond & " ORDER BY Enquiry.enqID ASC"
                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(cond)


                ' Overdue open leads: status 0 with a next followup date before today, or with no
                ' next followup date at all, sorted by that date.
                Case "15"

                    cond = String.Empty

                    CBuilder = New ClsConditionBuilder()
                    ConditionBuilder2 = New ClsConditionBuilder()

                    FupFilter = ""

                    Select Case CallingFrm

                        Case Is = "My"

                            ' No leading space is needed because the base text ends with "=0"
                            ' followed by two spaces.
                            FupFilter = "AND Enquiry.empID= " & gl_EmpID & " "

                        Case "Organization"

                            FupFilter = ""

                    End Select

                    str = "SELECT Enquiry.enqID AS [Lead No], Enquiry.enqDate AS [Lead Date], " & _
                    " Enquiry.enqTime AS [Lead Time]," & _
                    " Customer.cusName AS [Customer],Enquiry.enqName AS [Name], " & _
                    " Enquiry.enqContactPerson AS [Contact Person], Enquiry.enqAddress AS [Address], Enquiry.enqTelephone as [Telephone], Enquiry.enqMoblie AS [Mobile], " & _
                    " Enquiry.enqEmail AS [Email], Enquiry.enqWebsite AS [Website], CustomerType.usrcName AS [Customer Type], Region.usrcName AS [Region], " & _
                    " Source.usrcName AS [Source], Priority.usrcName AS [Priority], Enquiry.enqRefferredBy AS [Refferred By], Enquiry.enqAmount AS [Amount], " & _
                    " Enquiry.enqNextFupDate AS [Next Followup Date], Enquiry.enqNextFupTime AS [Next Followup Time], Enquiry.enqNextFupRemarks AS [Next Followup Notes], " & _
                    " Enquiry.enqRemindOn AS [Remind On], Enquiry.enqRemarks AS [Notes], EnquiryType.usrcName AS [Lead Type], " & _
                    " Enquiry.enqClosureDate AS [Tentative Closure], Employee.empName AS [Assigned To], " & _
                    " T1.tName AS [Team], Stage.usrcName as [Lead Stage] " & _
                    " FROM ((((((((((Enquiry" & _
                    " LEFT JOIN Employee ON Enquiry.empID = Employee.empID) " & _
                    " LEFT JOIN sysChild AS Status ON Enquiry.enqStatus_syscID = Status.syscID) " & _
                    " LEFT JOIN usrChild AS EnquiryType ON Enquiry.enqType_usrcID = EnquiryType.usrcID) " & _
                    " LEFT JOIN usrChild AS CustomerType ON Enquiry.enqCustType_usrcID = CustomerType.usrcID) " & _
                    " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) " & _
                    " LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID) " & _
                    " LEFT JOIN usrChild AS Stage ON Enquiry.enqStage_usrcID = Stage.usrcID) " & _
                    " LEFT JOIN Customer ON Enquiry.cusID = Customer.cusID) LEFT JOIN usrChild AS Priority ON Enquiry.enqPriority_usrcID = Priority.usrcID) " & _
                    " LEFT JOIN TeamEmployee AS Te ON Te.empID = Enquiry.empID) " & _
                    " LEFT JOIN Team AS T1 ON T1.tID = Te.tID " & _
                    " WHERE Enquiry.enqStatus_syscID=0  " & FupFilter


                    CBuilder.BaseQuery = str

                    ' CBuilder has no conditions added, so this is the base query with its status
                    ' WHERE and the caller filter; the overdue test is appended by hand
                    ' afterwards.
                    cond = CBuilder.GetQuery

                    'On Enquiry Report condition was Enquiry.enqNextFupDate in UPCOMING ... added OR IS NULL

                    ConditionBuilder2.Add("Enquiry.enqNextFupDate", ClsConditionBuilder.ComparisionOperator.LesserThan, _
                    ClsConditionBuilder.DataType.DateType, CDate(Now.Date), Nothing, True)

                    ' ConditionBuilder2 has no BaseQuery, so its output is used as a bare
                    ' comparison inside parentheses. Now.Date drops the time, so with today as D,
                    ' a date of D-1 is kept, D itself is not, and a null date is kept by the OR
                    ' below.
                    ConditionString2 = ConditionBuilder2.GetQuery
                    ' The parentheses keep the OR inside the AND chain. Without them, a lead with
                    ' no next followup date would match regardless of its status or employee.
                    ConditionString2 = " AND (" & ConditionString2 & " Or Enquiry.enqNextFupDate Is Null) "

                    ' Ascending on the next followup date puts the longest-overdue dated leads
                    ' before more recent ones. Undated leads share the same list.
                    cond = cond & ConditionString2 & " ORDER BY Enquiry.enqNextFupDate ASC"

                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(cond)

                ' Open leads with no next followup scheduled. The builder is given the base query
                ' but no Add call, so the date pickers do not affect this report.
                Case "24"

                    cond = String.Empty
                    CBuilder = New ClsConditionBuilder()

                    FupFilter = ""

                    Select Case CallingFrm

                        Case Is = "My"

                            ' Starts with AND because the base WHERE already tests status and a
                            ' null next followup date.
                            FupFilter = " AND Enquiry.empID= " & gl_EmpID & " "

                        Case "Organization"

                            FupFilter = ""

                    End Select

                    str = "SELECT Enquiry.enqID AS [Lead No], Enquiry.enqDate AS [Lead Date], Enquiry.enqTime AS [Lead Time], " & _
                    " Customer.cusName AS [Customer],Enquiry.enqName AS [Name], " & _
                    " Enquiry.enqContactPerson AS [Contact Person], Enquiry.enqAddress AS [Address], Enquiry.enqTelephone as [Telephone], Enquiry.enqMoblie AS [Mobile], " & _
                    " Enquiry.enqEmail AS [Email], Enquiry.enqWebsite AS [Website], CustomerType.usrcName AS [Customer Type], Region.usrcName AS [Region], " & _
                    " Source.usrcName AS [Source], Priority.usrcName AS [Priority], Enquiry.enqRefferredBy AS [Refferred By], Enquiry.enqAmount AS [Amount], " & _
                    " Enquiry.enqNextFupDate AS [Next Followup Date], Enquiry.enqNextFupTime AS [Next Followup Time], Enquiry.enqNextFupRemarks AS [Next Followup Notes], " & _
                    " Enquiry.enqRemindOn AS [Remind On], Enquiry.enqRemarks AS [Notes], EnquiryType.usrcName AS [Lead Type], " & _
                    " Enquiry.enqClosureDate AS [Tentative Closure], Employee.empName AS [Assigned To],T1.tName AS [Team], Stage.usrcName as [Lead Stage]" & _
                    " FROM ((((((((((Enquiry" & _
                    " LEFT JOIN Employee ON Enquiry.empID = Employee.empID) " & _
                    " LEFT JOIN sysChild AS Status ON Enquiry.enqStatus_syscID = Status.syscID) " & _
                    " LEFT JOIN usrChild AS EnquiryType ON Enquiry.enqType_usrcID = EnquiryType.usrcID) " & _
                    " LEFT JOIN usrChild AS CustomerType ON Enquiry.enqCustType_usrcID = CustomerType.usrcID) " & _
                    " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) " & _
                    " LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID) " & _
                    " LEFT JOIN usrChild AS Stage ON Enquiry.enqStage_usrcID = Stage.usrcID) " & _
                    " LEFT JOIN Customer ON Enquiry.cusID = Customer.cusID) LEFT JOIN usrChild AS Priority ON Enquiry.enqPriority_usrcID = Priority.usrcID) " & _
                    " LEFT JOIN TeamEmployee AS Te ON Te.empID = Enquiry.empID) " & _
                    " LEFT JOIN Team AS T1 ON T1.tID = Te.tID " & _
                    " WHERE Enquiry.enqStatus_syscID=0 AND Enquiry.enqNextFupDate Is Null " & FupFilter

                    CBuilder.BaseQuery = str

                    cond = CBuilder.GetQuery
                    'order by changed from enqClosureDate ASC

                    cond = cond & " ORDER BY Enquiry.enqNextFupDate ASC"

                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(cond)

                ' Tax master: every tax with its percentage, amount, add/deduct flag and active
                ' state. No filter and no ORDER BY.
                Case "16"


                    str = "SELECT taxName AS [Tax Name],taxPercentage AS [Percentage (%)],TaxAmount AS [Amount], taxAddDeduct AS [Add/Deduct], taxIsActive AS [IsActive] FROM Tax"

                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(str)

                Case "17"   'lead quotation

                    'lead quotation, this query includes all the fields of quotation grid(only one row) except rates, this is applicable for tele and not for other
                    'this works with using enq id and if more than one highlighted row with same quotation name is there then it will return 2 rows, thus creating a confusion for user,
                    'therefore aaplies only for tele which has only one row in quotation grid
                    CBuilder = New ClsConditionBuilder()

                    ' LikeFilter is a WHERE fragment because the quotation query below has no
                    ' WHERE of its own.
                    LikeFilter = ""

                    Select Case CallingFrm

                        Case Is = "My"

                            LikeFilter = " WHERE Enquiry.empID= " & gl_EmpID & " "

                        Case "Organization"

                            LikeFilter = ""

                    End Select

                    ' Employee and team are reached through the quotation's lead, not the
                    ' quotation itself. A header whose lead is missing shows no owner and is
                    ' excluded under My.
                    str = "SELECT qhno AS [Quotation No],QuotationHeader.enqid AS [Lead No],qhdate AS [Quotation Date], qhName AS [Name],qhgrossamount AS [Gross Amount], " & _
                    "qhtaxamount AS [Tax Amount], qhnetamount AS [Net Amount],Employee.empName AS [Assigned To], T1.tName AS [Team] " & _
                    " FROM (((QuotationHeader LEFT JOIN Enquiry ON QuotationHeader.enqID = Enquiry.enqID) LEFT JOIN Employee ON Enquiry.empID = Employee.empID)" & _
                    " LEFT JOIN TeamEmployee AS Te ON Te.empID = Enquiry.empID) " & _
                    " LEFT JOIN Team AS T1 ON T1.tID = Te.tID " & _
                    LikeFilter

                    ' Dates bound qhdate, the quotation date; the result is sorted by quotation
                    ' number.
                    CBuilder.BaseQuery = str
                    If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                        CBuilder.Add("qhdate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                         ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                    End If
                    If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                        CBuilder.Add("qhdate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                      ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        CBuilder.Add("qhdate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
                        ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If

                    If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                        CBuilder.Add("qhdate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
                    ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If

                    cond = CBuilder.GetQuery

                    cond = cond & " ORDER BY qhno ASC"


                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(cond)

                ' Lead FTP file records with type and team. The structure matches node 12, but it
                ' reads EnquiryFTP and bounds efDate.
                Case "18"
                    CBuilder = New ClsConditionBuilder()

                    LikeFilter = ""

                    Select Case CallingFrm

                        Case Is = "My"

                            LikeFilter = " WHERE Enquiry.empID= " & gl_EmpID & " "

                        Case "Organization"

                            LikeFilter = ""

                    End Select


                    str = "SELECT EnquiryFTP.enqID AS [Lead No],enqName AS [Customer], " & _
                        " EnquiryFTP.efFileName AS [File Name]," & _
                        " EnquiryFTP.efDate As [Date], usrChild.usrcName As [File Type], EnquiryFTP.efRemarks AS [Notes], T1.tName AS [Team] " & _
                    " FROM (((EnquiryFTP LEFT JOIN Enquiry ON EnquiryFTP.enqID = Enquiry.enqID) LEFT JOIN usrChild ON EnquiryFTP.efType_usrcID = usrChild.usrcID) " & _
                    " LEFT JOIN TeamEmployee AS Te ON Te.empID = Enquiry.empID) " & _
                    " LEFT JOIN Team AS T1 ON T1.tID = Te.tID " & LikeFilter

                    CBuilder.BaseQuery = str
                    If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                        CBuilder.Add("efDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                         ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                    End If
                    If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                        CBuilder.Add("efDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                      ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        CBuilder.Add("efDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
                        ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If

                    If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                        CBuilder.Add("efDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
                    ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If

                    cond = CBuilder.GetQuery

                    cond = cond & " order by EnquiryFTP.enqID desc"

                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(cond)


                ' Quotation lines: each header joined to its QuotationDetails rows, one grid row
                ' per line. A header with no lines still appears once, with empty product columns,
                ' because of the LEFT JOIN.
                Case "19" 'This case for Lead Quotation Product

                    ' this show resquested rate column for tele but not for all
                    CBuilder = New ClsConditionBuilder()

                    LikeFilter = ""

                    Select Case CallingFrm

                        Case Is = "My"

                            LikeFilter = " WHERE Enquiry.empID= " & gl_EmpID & " "

                        Case "Organization"

                            LikeFilter = ""

                    End Select

                    ' Rate, quantity, amount, unit and description come from the detail line; the
                    ' product and brand names are looked up by the line's IDs.
                    str = " SELECT qhno AS [Quotation No],qhdate AS [Quotation Date],qhName AS [Name],QuotationHeader.enqID AS [Lead No], " & _
                    "Product.prodName AS [Product], Brand.bndName AS [Brand], qdModel AS [Model] ,qdUnit AS [Unit], " & _
                    "qdRate AS [Rate],qdQty AS [Quantity],qdAmount AS [Amount], qdDescription AS [Description],T1.tName AS [Team] " & _
                    " FROM (((((QuotationHeader " & _
                    " LEFT JOIN QuotationDetails ON QuotationHeader.qhID = QuotationDetails.qhID) LEFT JOIN Enquiry ON Enquiry.enqID = QuotationHeader.enqID) " & _
                    " LEFT JOIN Product ON Product.prodID = QuotationDetails.prodID)" & _
                    " LEFT JOIN Brand ON QuotationDetails.bndID = Brand.bndID) " & _
                    " LEFT JOIN TeamEmployee AS Te ON Te.empID = Enquiry.empID) " & _
                    " LEFT JOIN Team AS T1 ON T1.tID = Te.tID " & LikeFilter

                    CBuilder.BaseQuery = str

                    If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                        CBuilder.Add("qhdate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                         ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                    End If
                    If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                        CBuilder.Add("qhdate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                      ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        CBuilder.Add("qhdate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
                        ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If

                    If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                        CBuilder.Add("qhdate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
                    ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If

                    cond = CBuilder.GetQuery
                    cond = cond & " ORDER BY qhno ASC"

                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(cond)

                ' Quotation taxes, one row per QuotationTax record, with the quotation's customer
                ' and lead.
                Case "30"
                    TypeFilter = ""

                    CBuilder = New ClsConditionBuilder()

                    Select Case CallingFrm

                        Case Is = "My"
                            ' My restricts on the quotation's own empID, not the lead's employee
                            ' as in nodes 17 and 19.
                            TypeFilter = " AND qh.empID = " & gl_EmpID

                        Case "Organization"
                            TypeFilter = ""

                    End Select


                    ' The base ends in WHERE 1=1, so both the builder's date bounds and the later
                    ' AND filter have a WHERE to follow, whether or not any date is set.
                    str = "SELECT qh.qhNo AS [Quotation No], qh.qhDate AS [Date], enq.enqID AS [Lead No], cus.cusName AS [Customer], qh.qhName AS [Name], " & _
                    " t.taxName AS [Tax Name], qt.qtaxTaxableItem AS [Taxable Items], qt.qtaxTaxableAmount AS [Taxable Amount], qt.qtaxPercentage AS [Percentage], " & _
                    " qt.qtaxAmount AS [Amount] " & _
                    " FROM (((QuotationTax qt LEFT JOIN QuotationHeader qh ON qh.qhID =qt.qhID) " & _
                    " LEFT JOIN Enquiry enq ON enq.enqID =qh.enqID) LEFT JOIN Customer cus ON cus.cusID =qh.cusID) " & _
                    " LEFT JOIN Tax t ON t.taxID =qt.taxID " & _
                    " WHERE 1=1 "

                    CBuilder.BaseQuery = str

                    If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                        CBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                         ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                    End If
                    If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                        CBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                      ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        CBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
                        ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If

                    If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                        CBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
                    ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If

                    cond = CBuilder.GetQuery()
                    ' TypeFilter is appended after the builder output, so it follows any date
                    ' conditions instead of sitting in the base text.
                    cond = cond & TypeFilter & " Order by qh.qhDate ASC"

                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(cond)

                ' Quotation terms, one row per QuotationTerms record. The structure is the same as
                ' node 30, with the terms text in place of tax columns, and the same
                ' quotation-owner filter.
                Case "31"

                    TypeFilter2 = ""

                    CBuilder = New ClsConditionBuilder()

                    Select Case CallingFrm

                        Case Is = "My"
                            TypeFilter2 = " AND qh.empID = " & gl_EmpID

                        Case "Organization"
                            TypeFilter2 = ""

                    End Select


                    str = "SELECT qh.qhNo AS [Quotation No], qh.qhDate AS [Date], enq.enqID AS [Lead No], cus.cusName AS [Customer], qh.qhName AS [Name], " & _
                    " qtc.qtTerms AS [Terms] " & _
                    " FROM ((QuotationTerms qtc LEFT JOIN QuotationHeader qh ON qh.qhID =qtc.qhID) " & _
                    " LEFT JOIN Enquiry enq ON enq.enqID =qh.enqID) LEFT JOIN Customer cus ON cus.cusID =qh.cusID " & _
                    " WHERE 1=1 "

                    CBuilder.BaseQuery = str

                    If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                        CBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                         ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                    End If
                    If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                        CBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                      ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        CBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
                        ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If

                    If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                        CBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
                    ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If

                    cond = CBuilder.GetQuery()
                    cond = cond & TypeFilter2 & " Order by qh.qhDate ASC"

                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(cond)

                ' Won leads with closure and payment details: status 1, bounded by enqStatusDate.
                ' This reads one row per lead rather than per order line, unlike node 11.
                Case "20"

                    CBuilder = New ClsConditionBuilder()

                    LikeFilter = ""

                    Select Case CallingFrm

                        Case Is = "My"

                            ' Starts with AND because the base ends with the status WHERE. It
                            ' tests Employee.empID from the LEFT JOIN, so leads with no matching
                            ' employee row drop out under My.
                            LikeFilter = " AND Employee.empID=" & gl_EmpID & " "

                        Case "Organization"

                            LikeFilter = ""

                    End Select


                    str = " SELECT Enquiry.enqID AS [Lead No], Enquiry.enqDate AS [Lead Date], " & _
                    " Enquiry.enqTime AS [Lead Time], Customer.cusName AS [Customer],Enquiry.enqName AS [Name], " & _
                    " Enquiry.enqContactPerson AS [Contact Person] , Enquiry.enqAddress AS [Address], " & _
                    " Enquiry.enqTelephone AS [Telephone No]," & _
                    " Enquiry.enqMoblie AS [Mobile No]," & _
                    " Enquiry.enqEmail AS [Email]," & _
                    " Enquiry.enqWebsite AS [Website], " & _
                    "  CusType.usrcName AS [Customer Type],source.usrcName AS [Source]," & _
                    " sysChild.syscName AS Closure, " & _
                    " usrChild.usrcName AS Reason, Enquiry.enqStatusDate AS [Won Date]," & _
                    "enqRefferredby AS [Referred By], " & _
                    " Enquiry.enqStatusRemarks AS [Won Notes]," & _
                    " enqAmount AS [Amount],Enquiry.enqBookedAmount AS [Won Amount], " & _
                    " Enquiry.enqIncentive AS Incentive, Region.usrcName AS Region," & _
                    " Enquiry.enqPaymentDate AS [Payment Date]," & _
                    " [Payment Mode].usrcName AS [Payment Mode]," & _
                    " Enquiry.enqBankName AS [Bank Name]," & _
                    " Enquiry.enqChequeNo AS [Cheque No]," & _
                    " Enquiry.enqAmountPaid AS [Amount Paid]," & _
                    " Enquiry.enqPaymentRemark AS [Payment Notes], Employee.empName AS [Assigned To],T1.tName AS [Team] " & _
                    " FROM (((((((((Enquiry" & _
                    " LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID) " & _
                    " LEFT JOIN usrChild ON Enquiry.enqReason_usrcID = usrChild.usrcID) " & _
                    " LEFT JOIN Employee ON Enquiry.empID = Employee.empID) " & _
                    " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) " & _
                    " LEFT JOIN Customer ON Enquiry.cusID = Customer.cusID) LEFT JOIN usrChild AS cusType ON Enquiry.enqCustType_usrcID = cusType.usrcID) " & _
                    " LEFT JOIN usrChild AS source ON Enquiry.enqSource_usrcID = source.usrcID) " & _
                    " LEFT JOIN usrChild AS [Payment Mode] ON Enquiry.enqPaymentType_usrcID = [Payment Mode].usrcID) " & _
                    " LEFT JOIN TeamEmployee AS Te ON Te.empID = Enquiry.empID) " & _
                    " LEFT JOIN Team AS T1 ON T1.tID = Te.tID " & _
                    " WHERE Enquiry.enqStatus_syscID = 1 " & _
                    LikeFilter

                    CBuilder.BaseQuery = str

                    If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                        CBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                         ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                    End If
                    If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                        CBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                      ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        CBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
                        ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If

                    If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                        CBuilder.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
                    ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If

                    cond = CBuilder.GetQuery
                    cond = cond & " ORDER BY Enquiry.enqID ASC"

                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(cond)

                ' Team membership list, one row per TeamEmployee record. There is no ORDER BY, so
                ' rows come in whatever order the database returns them, and a missing team or
                ' employee shows blank.
                Case "21"

                    str = "SELECT Team.tName AS [Team],Employee.empName AS [Employee] " & _
                     "FROM (TeamEmployee LEFT JOIN Team ON Team.tID = TeamEmployee.tID) LEFT JOIN Employee ON Employee.empID = TeamEmployee.empID"

                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(str)


                ' Leads whose empID is 0, without team or stage columns. Neither the pickers nor
                ' CallingFrm are read.
                Case "22"

                    CBuilder = New ClsConditionBuilder()
                    cond = String.Empty

                    str = "SELECT Enquiry.enqID AS [Lead No], Enquiry.enqDate AS [Lead Date], Enquiry.enqTime AS [Lead Time]," & _
                    "Customer.cusName AS [Customer], Enquiry.enqName AS [Name], " & _
                    " Enquiry.enqContactPerson AS [Contact Person], Enquiry.enqAddress AS [Address], Enquiry.enqTelephone as [Telephone], Enquiry.enqMoblie AS [Mobile], " & _
                    " Enquiry.enqEmail AS [Email], Enquiry.enqWebsite AS [Website], CustomerType.usrcName AS [Customer Type], Region.usrcName AS [Region], " & _
                    " Source.usrcName AS [Source], Priority.usrcName AS [Priority], " & _
                    " Enquiry.enqRefferredBy AS [Refferred By],Enquiry.enqAttendedBy AS [Attended By], Enquiry.enqAmount AS [Amount], " & _
                    " Enquiry.enqNextFupDate AS [Next Followup Date], Enquiry.enqNextFupTime AS [Next Followup Time], " & _
                    " Enquiry.enqNextFupRemarks AS [Next Followup Notes]," & _
                    " Enquiry.enqRemindOn AS [Remind On], Status.syscName AS [Closure], Enquiry.enqRemarks AS [Notes], EnquiryType.usrcName AS [Lead Type], " & _
                    " Enquiry.enqClosureDate AS [Tentative Closure], Employee.empName AS [Assigned To] " & _
                    " FROM (((((((Enquiry" & _
                    " LEFT JOIN Employee ON Enquiry.empID = Employee.empID) " & _
                    " LEFT JOIN sysChild AS Status ON Enquiry.enqStatus_syscID = Status.syscID) " & _
                    " LEFT JOIN usrChild AS EnquiryType ON Enquiry.enqType_usrcID = EnquiryType.usrcID) " & _
                    " LEFT JOIN usrChild AS CustomerType ON Enquiry.enqCustType_usrcID = CustomerType.usrcID) " & _
                    " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) " & _
                    " LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID) " & _
                    " LEFT JOIN Customer ON Enquiry.cusID = Customer.cusID) " & _
                    " LEFT JOIN usrChild AS Priority ON Enquiry.enqPriority_usrcID = Priority.usrcID" & _
                    " WHERE Enquiry.empID = 0"

                    ' The ORDER BY is appended straight to str, so the statement runs exactly as
                    ' written above.
                    cond = str & " Order by EnqID ASC"


                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(cond)
                    ' Index 19 is again [Next Followup Time] in this column list, since it matches
                    ' node 8's order up to that position.
                    ultragrdReports.DisplayLayout.Bands(0).Columns(19).Format = "dd/MM/yyyy hh:mm:ss tt"


                ' Open leads (status 0) with every lookup resolved. No date range is applied, and
                ' dtfilter starts with AND because the base ends in a WHERE.
                Case "23"   'for lead master

                    dtfilter = ""
                    CBuilder = New ClsConditionBuilder()
                    cond = String.Empty

                    Select Case CallingFrm

                        Case Is = "My"

                            dtfilter = " AND Enquiry.empID= " & gl_EmpID & " "

                        Case "Organization"

                            dtfilter = ""

                    End Select

                    str = "SELECT Enquiry.enqID AS [Lead No], Enquiry.enqDate AS [Lead Date], Enquiry.enqTime AS [Lead Time], " & _
                    " Customer.cusName AS [Customer], Enquiry.enqName AS [Name], " & _
                    " Enquiry.enqContactPerson AS [Contact Person], Enquiry.enqAddress AS [Address], Enquiry.enqTelephone as [Telephone], Enquiry.enqMoblie AS [Mobile], " & _
                    " Enquiry.enqEmail AS [Email], Enquiry.enqWebsite AS [Website], CustomerType.usrcName AS [Customer Type], Region.usrcName AS [Region], " & _
                    " Source.usrcName AS [Source], Priority.usrcName AS [Priority], " & _
                    " Enquiry.enqRefferredBy AS [Refferred By],Enquiry.enqAttendedBy AS [Attended By], Enquiry.enqAmount AS [Amount], " & _
                    " Enquiry.enqNextFupDate AS [Next Followup Date], Enquiry.enqNextFupTime AS [Next Followup Time], " & _
                    " Enquiry.enqNextFupRemarks AS [Next Followup Notes], " & _
                    " Enquiry.enqRemindOn AS [Remind On], Status.syscName AS [Closure], Enquiry.enqRemarks AS [Notes], EnquiryType.usrcName AS [Lead Type], " & _
                    " Enquiry.enqClosureDate AS [Tentative Closure], Employee.empName AS [Assigned To], T1.tName AS [Team], Stage.usrcName AS [Lead Stage] " & _
                    "FROM ((((((((((Enquiry " & _
                    "LEFT JOIN Employee ON Enquiry.empID = Employee.empID) " & _
                    " LEFT JOIN sysChild AS Status ON Enquiry.enqStatus_syscID = Status.syscID) " & _
                    " LEFT JOIN usrChild AS EnquiryType ON Enquiry.enqType_usrcID = EnquiryType.usrcID) " & _
                    " LEFT JOIN usrChild AS CustomerType ON Enquiry.enqCustType_usrcID = CustomerType.usrcID) " & _
                    " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) " & _
                    " LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID) " & _
                    " LEFT JOIN usrChild AS Stage ON Enquiry.enqStage_usrcID = Stage.usrcID) " & _
                    " LEFT JOIN Customer ON Enquiry.cusID = Customer.cusID) LEFT JOIN usrChild AS Priority ON Enquiry.enqPriority_usrcID = Priority.usrcID) " & _
                    " LEFT JOIN TeamEmployee AS Te ON Te.empID = Enquiry.empID) " & _
                    " LEFT JOIN Team AS T1 ON T1.tID = Te.tID " & _
                    " WHERE Enquiry.enqStatus_syscID = 0 " & _
                    dtfilter

                    ' No builder is involved. The ORDER BY goes straight onto str, so the pickers
                    ' cannot influence this report.
                    cond = str & " Order by EnqID ASC"

                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(cond)
                    ultragrdReports.DisplayLayout.Bands(0).Columns(19).Format = "dd/MM/yyyy hh:mm:ss tt"


                ' Open leads bounded by enqClosureDate, the tentative closure date. CallingFrm is
                ' not read, so every caller sees all open leads within the range.
                Case "25"   'for upcoming in lead exe.

                    CBuilder = New ClsConditionBuilder()
                    cond = String.Empty

                    ' Lead Time and Next Followup Time are expressions built by
                    ' ClsFieldParser.FormatTimeField around the time columns, not raw columns. The
                    ' column positions still match node 8, so index 19 below lands on the
                    ' formatted followup time.
                    str = "SELECT Enquiry.enqID AS [Lead No], Enquiry.enqDate AS [Lead Date]," & ClsFieldParser.FormatTimeField _
                    ("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Lead Time]," & _
                    " Customer.cusName AS [Customer], Enquiry.enqName AS [Name], " & _
                    " Enquiry.enqContactPerson AS [Contact Person], Enquiry.enqAddress AS [Address], Enquiry.enqTelephone as [Telephone], Enquiry.enqMoblie AS [Mobile], " & _
                    " Enquiry.enqEmail AS [Email], Enquiry.enqWebsite AS [Website], CustomerType.usrcName AS [Customer Type], Region.usrcName AS [Region], " & _
                    " Source.usrcName AS [Source], Priority.usrcName AS [Priority], " & _
                    " Enquiry.enqRefferredBy AS [Refferred By],Enquiry.enqAttendedBy AS [Attended By], Enquiry.enqAmount AS [Amount], " & _
                    " Enquiry.enqNextFupDate AS [Next Followup Date]," & ClsFieldParser.FormatTimeField("Enquiry.enqNextFupTime", CStr("" & 2), ":") & _
                    " AS [Next Followup Time], Enquiry.enqNextFupRemarks AS [Next Followup Notes], " & _
                    " Enquiry.enqRemindOn AS [Remind On], Status.syscName AS [Status], Enquiry.enqRemarks AS [Notes], EnquiryType.usrcName AS [Lead Type], " & _
                    " Enquiry.enqClosureDate AS [Tentative Closure], Employee.empName AS [Assigned To], " & _
                     " T1.tName AS [Team],Stage.usrcName AS [Lead Stage] " & _
                    "FROM ((((((((((Enquiry" & _
                    " LEFT JOIN Employee ON Enquiry.empID = Employee.empID) " & _
                    " LEFT JOIN sysChild AS Status ON Enquiry.enqStatus_syscID = Status.syscID) " & _
                    " LEFT JOIN usrChild AS EnquiryType ON Enquiry.enqType_usrcID = EnquiryType.usrcID) " & _
                    " LEFT JOIN usrChild AS CustomerType ON Enquiry.enqCustType_usrcID = CustomerType.usrcID) " & _
                    " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) " & _
                    " LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID) " & _
                    " LEFT JOIN usrChild AS Stage ON Enquiry.enqStage_usrcID = Stage.usrcID) " & _
                    " LEFT JOIN Customer ON Enquiry.cusID = Customer.cusID) LEFT JOIN usrChild AS Priority ON Enquiry.enqPriority_usrcID = Priority.usrcID) " & _
                    " LEFT JOIN TeamEmployee AS Te ON Te.empID = Enquiry.empID) " & _
                    " LEFT JOIN Team AS T1 ON T1.tID = Te.tID " & _
                    " WHERE Enquiry.enqStatus_syscID = 0 "

                    CBuilder.BaseQuery = str

                    ' Rows with a null enqClosureDate fail either bound, so checking a picker also
                    ' hides open leads that have no tentative closure.
                    If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                        CBuilder.Add("enqClosureDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                         ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                    End If
                    If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                        CBuilder.Add("enqClosureDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                      ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        CBuilder.Add("enqClosureDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
                        ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If

                    If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                        CBuilder.Add("enqClosureDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
                    ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If
                    cond = CBuilder.GetQuery

                    cond = cond & " Order by EnqID ASC"

                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(cond)
                    ultragrdReports.DisplayLayout.Bands(0).Columns(19).Format = "dd/MM/yyyy hh:mm:ss tt"

                ' Open leads (status 0) under the caller filter, bounded by enqClosureDate. The
                ' SELECT is the same as node 23's, so column 19 is formatted the same way.
                Case "27"   'for won in lead master

                    CBuilder = New ClsConditionBuilder()
                    cond = String.Empty
                    dtfilter = ""


                    Select Case CallingFrm

                        Case Is = "My"

                            dtfilter = " AND Enquiry.empID= " & gl_EmpID & " "

                        Case "Organization"

                            dtfilter = ""

                    End Select

                    str = "SELECT Enquiry.enqID AS [Lead No], Enquiry.enqDate AS [Lead Date], Enquiry.enqTime AS [Lead Time], " & _
                    " Customer.cusName AS [Customer], Enquiry.enqName AS [Name], " & _
                    " Enquiry.enqContactPerson AS [Contact Person], Enquiry.enqAddress AS [Address], Enquiry.enqTelephone as [Telephone], Enquiry.enqMoblie AS [Mobile], " & _
                    " Enquiry.enqEmail AS [Email], Enquiry.enqWebsite AS [Website], CustomerType.usrcName AS [Customer Type], Region.usrcName AS [Region], " & _
                    " Source.usrcName AS [Source], Priority.usrcName AS [Priority], " & _
                    " Enquiry.enqRefferredBy AS [Refferred By],Enquiry.enqAttendedBy AS [Attended By], Enquiry.enqAmount AS [Amount], " & _
                    " Enquiry.enqNextFupDate AS [Next Followup Date], Enquiry.enqNextFupTime AS [Next Followup Time], Enquiry.enqNextFupRemarks AS [Next Followup Notes], " & _
                    " Enquiry.enqRemindOn AS [Remind On], Status.syscName AS [Closure], Enquiry.enqRemarks AS [Notes], EnquiryType.usrcName AS [Lead Type], " & _
                    " Enquiry.enqClosureDate AS [Tentative Closure], Employee.empName AS [Assigned To], " & _
                     " T1.tName AS [Team],Stage.usrcName AS [Lead Stage] " & _
                    "FROM ((((((((((Enquiry" & _
                    " LEFT JOIN Employee ON Enquiry.empID = Employee.empID) " & _
                    " LEFT JOIN sysChild AS Status ON Enquiry.enqStatus_syscID = Status.syscID) " & _
                    " LEFT JOIN usrChild AS EnquiryType ON Enquiry.enqType_usrcID = EnquiryType.usrcID) " & _
                    " LEFT JOIN usrChild AS CustomerType ON Enquiry.enqCustType_usrcID = CustomerType.usrcID) " & _
                    " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) " & _
                    " LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID) " & _
                    " LEFT JOIN usrChild AS Stage ON Enquiry.enqStage_usrcID = Stage.usrcID) " & _
                    " LEFT JOIN Customer ON Enquiry.cusID = Customer.cusID) LEFT JOIN usrChild AS Priority ON Enquiry.enqPriority_usrcID = Priority.usrcID) " & _
                    " LEFT JOIN TeamEmployee AS Te ON Te.empID = Enquiry.empID) " & _
                    " LEFT JOIN Team AS T1 ON T1.tID = Te.tID " & _
                    " WHERE Enquiry.enqStatus_syscID = 0 " & _
                    dtfilter

                    ' Unlike node 23, this base passes through the builder so the pickers can add
                    ' closure-date bounds after the status and employee tests.
                    CBuilder.BaseQuery = str

                    If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                        CBuilder.Add("enqClosureDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                         ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                    End If
                    If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                        CBuilder.Add("enqClosureDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                      ClsConditionBuilder.DataType.DateType, dtpFromDate.Value, Nothing, True)
                        CBuilder.Add("enqClosureDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
                        ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If

                    If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                        CBuilder.Add("enqClosureDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
                    ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                    End If

                    cond = CBuilder.GetQuery

                    cond = cond & " Order by EnqID ASC"

                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(cond)
                    ultragrdReports.DisplayLayout.Bands(0).Columns(19).Format = "dd/MM/yyyy hh:mm:ss tt"

                    'end case win.

                Case "28"
                    ' Open leads that have no tentative closure date. The builder is given the
                    ' base query with no Add call, so the pickers do not change the result.
                    dtfilter = ""
                    CBuilder = New ClsConditionBuilder()
                    cond = String.Empty

                    Select Case CallingFrm

                        Case Is = "My"

                            dtfilter = " AND Enquiry.empID= " & gl_EmpID & " "

                        Case "Organization"

                            dtfilter = ""

                    End Select

                    ' The WHERE requires enqClosureDate to be null, so the [Tentative Closure]
                    ' column is blank on every row of this report.
                    str = "SELECT Enquiry.enqID AS [Lead No], Enquiry.enqDate AS [Lead Date], Enquiry.enqTime AS [Lead Time]," & _
                    " Customer.cusName AS [Customer], Enquiry.enqName AS [Name], " & _
                    " Enquiry.enqContactPerson AS [Contact Person], Enquiry.enqAddress AS [Address], Enquiry.enqTelephone as [Telephone], Enquiry.enqMoblie AS [Mobile], " & _
                    " Enquiry.enqEmail AS [Email], Enquiry.enqWebsite AS [Website], CustomerType.usrcName AS [Customer Type], Region.usrcName AS [Region], " & _
                     " Source.usrcName AS [Source], Priority.usrcName AS [Priority], " & _
                     " Enquiry.enqRefferredBy AS [Refferred By],Enquiry.enqAttendedBy AS [Attended By], Enquiry.enqAmount AS [Amount], " & _
                     " Enquiry.enqNextFupDate AS [Next Followup Date], Enquiry.enqNextFupTime AS [Next Followup Time], Enquiry.enqNextFupRemarks AS [Next Followup Notes]," & _
                     " Enquiry.enqRemindOn AS [Remind On], Status.syscName AS [Closure], Enquiry.enqRemarks AS [Notes], EnquiryType.usrcName AS [Lead Type], " & _
                        " Enquiry.enqClosureDate AS [Tentative Closure], Employee.empName AS [Assigned To], " & _
                    " T1.tName AS [Team],Stage.usrcName AS [Lead Stage] " & _
                    "FROM ((((((((((Enquiry" & _
                    " LEFT JOIN Employee ON Enquiry.empID = Employee.empID) " & _
                    " LEFT JOIN sysChild AS Status ON Enquiry.enqStatus_syscID = Status.syscID) " & _
                    " LEFT JOIN usrChild AS EnquiryType ON Enquiry.enqType_usrcID = EnquiryType.usrcID) " & _
                    " LEFT JOIN usrChild AS CustomerType ON Enquiry.enqCustType_usrcID = CustomerType.usrcID) " & _
                    " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) " & _
                    " LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID) " & _
                    " LEFT JOIN usrChild AS Stage ON Enquiry.enqStage_usrcID = Stage.usrcID) " & _
                    " LEFT JOIN Customer ON Enquiry.cusID = Customer.cusID) LEFT JOIN usrChild AS Priority ON Enquiry.enqPriority_usrcID = Priority.usrcID) " & _
                    " LEFT JOIN TeamEmployee AS Te ON Te.empID = Enquiry.empID) " & _
                    " LEFT JOIN Team AS T1 ON T1.tID = Te.tID " & _
                    " WHERE Enquiry.enqStatus_syscID = 0 AND Enquiry.enqClosureDate IS NULL " & _
                    dtfilter

                    CBuilder.BaseQuery = str

                    cond = CBuilder.GetQuery

                    cond = cond & " Order by EnqID ASC"

                    ultragrdReports.DataSource = clsDataStore.Access.FillStatement(cond)
                    ' The column list matches node 8 up to position 19, so the same format string
                    ' applies.
                    ultragrdReports.DisplayLayout.Bands(0).Columns(19).Format = "dd/MM/yyyy hh:mm:ss tt"

            End Select

        Catch ex As Exception
            ' Every failure in the Try lands here, including a null SelectedNode, a query error
            ' from FillStatement, or a missing column index. The grid keeps its previous rows
            ' unless the failure came after the DataSource assignment, as in the column-19 format
            ' step.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

End Class
