' Builds the SQL text for the lead and follow-up report grids and returns it as a string for the
' caller to run. Two of the builders read form state: the edition flag, CallingFrm, the title
' employee and team ids, and the two date pickers. From these they build a WHERE clause, splice it
' after a chain of lookup joins, and pass the result through a ClsConditionBuilder that adds
' optional date bounds before an ORDER BY is appended. The coordinator builder uses a fixed filter
' and no date bounds. All that form state must be set before any builder is called.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
Imports Microsoft.VisualBasic.ControlChars

Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports Infragistics.Win.Chart
Imports Infragistics.Win.Chart.Scatter
Imports Infragistics.Win.Chart.Util
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinMaskedEdit
Imports Infragistics.Shared
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Documents
Imports Infragistics.Documents.Excel
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win.UltraWinToolbars
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class frmReports
    Inherits System.Windows.Forms.Form


#Region "LEADS"

#Region "ENQUIRY MIS- ALL FIELDS"
    ''' <summary>
    ''' Returns one row per enquiry product line, with the enquiry's customer, contact and lookup
    ''' names alongside it.
    ''' </summary>
    Private Function wf_Query_1103() As String
        ' The wait cursor is set before the Try, but the success path returns from inside the Try,
        ' so the reset at the end of the function runs only after a caught exception.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Dim ls_condition As String = ""
        ' Declared with no type, so this is an Object that holds the growing query string.
        Dim lq_BaseQuery

        ' Typed as Object, so .BaseQuery, .Add and .GetQuery below are late-bound and resolved at
        ' run time.
        Dim lObj_ConditionBuilder As Object = New ClsConditionBuilder()


        lq_BaseQuery = String.Empty

        Try

            ' Only edition 5 scopes rows by calling form. Any other edition limits rows to the
            ' title employee when that id is positive; otherwise the query has no scope filter at
            ' all.
            If lg_Edition = 5 Then
                'Check All
                Select Case CallingFrm
                    ' Filters by employee, and also by team unless the team id is -1. For example,
                    ' empID 7 and TeamID 3 give " WHERE Enquiry.empID =7 AND Enquiry.tID =3".
                    Case "My"
                        ls_condition = " WHERE Enquiry.empID =" & wl_Title_empID
                        If wl_Title_TeamID <> -1 Then
                            ls_condition = ls_condition & " AND Enquiry.tID =" & wl_Title_TeamID
                        End If
                    ' Builds the same clause as the "My" case.
                    Case "Coordinator"
                        ls_condition = " WHERE Enquiry.empID =" & wl_Title_empID
                        If wl_Title_TeamID <> -1 Then
                            ls_condition = ls_condition & " AND Enquiry.tID =" & wl_Title_TeamID
                        End If
                    ' An employee id of 0 means the whole team. Any other value narrows the team
                    ' filter to that employee.
                    Case "Team"
                        If wl_Title_empID = 0 Then
                            ls_condition = " WHERE Enquiry.tID =" & wl_Title_TeamID
                        Else
                            ls_condition = " WHERE Enquiry.tID =" & wl_Title_TeamID
                            ls_condition = ls_condition & " AND Enquiry.empID=" & wl_Title_empID
                        End If
                    ' ls_condition is still empty here, so the concatenations start the clause
                    ' fresh.
                    Case "Adhoc"
                        ' The checks run in order: employee alone, then team alone, otherwise
                        ' both. So empID 5 with TeamID 0 gives " WHERE Enquiry.empID=5", and both
                        ' ids 0 falls through to "tID =0 AND empID=0".
                        If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then
                            ls_condition = ls_condition & " WHERE Enquiry.empID=" & wl_Title_empID
                        ElseIf wl_Title_TeamID <> 0 And wl_Title_empID = 0 Then
                            ls_condition = ls_condition & " WHERE Enquiry.tID =" & wl_Title_TeamID
                        Else
                            ls_condition = ls_condition & " WHERE Enquiry.tID =" & wl_Title_TeamID
                            ls_condition = ls_condition & " AND Enquiry.empID=" & wl_Title_empID
                        End If
                    ' -1 in both ids means the whole organization.
                    Case "Organization"
                        ' Combinations that match no branch, such as TeamID -1 with empID 4, leave
                        ' ls_condition empty, so no scope filter is applied.
                        If wl_Title_empID = -1 And wl_Title_TeamID = -1 Then
                            ls_condition = ""
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID = 0 Then
                            ls_condition = " WHERE Enquiry.tID =" & wl_Title_TeamID
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID >= 0 Then
                            ls_condition = " WHERE Enquiry.tID =" & wl_Title_TeamID
                            ls_condition = ls_condition & " AND Enquiry.empID=" & wl_Title_empID
                        End If
                End Select

            ElseIf wl_Title_empID > 0 Then
                'Check only Employees Own
                ls_condition = " WHERE Enquiry.empID= " & wl_Title_empID & " "
            End If

            ' The columns are aliased with bracketed display names, which become the grid's column
            ' headings.
            lq_BaseQuery = " SELECT Enquiry.enqID AS [Lead No], Enquiry.enqDate AS [Date], " & _
            " Customer.cusName AS [Customer], Enquiry.enqName AS [Name]," & _
            " Product.prodName AS [Product Name], Product.Prodcode as [Product Code], Brand.bndName AS [Brand], EnquiryProduct.epModel AS [Model],"

            ' The RIGHT JOIN keeps every EnquiryProduct row even when no matching Enquiry exists.
            ' Each lookup name comes from its own aliased copy of usrChild. The nested parentheses
            ' follow Access/Jet syntax, which needs each earlier join wrapped before the next one
            ' is added. The scope clause is appended after the last join.
            lq_BaseQuery = lq_BaseQuery & "EnquiryProduct.epDescription as [Description], " & _
            " EnquiryProduct.epRate AS Rate, EnquiryProduct.epQuantity AS [Quantity], EnquiryProduct.epAmount AS Amount," & _
            " Enquiry.enqContactPerson AS [Contact Person], Enquiry.enqAddress AS [Address], " & _
           " Enquiry.enqTelephone AS [Telephone No], Enquiry.enqMoblie AS [Mobile No], Enquiry.enqEmail AS [Email]," & _
           " cusType.usrcName AS [Customer Type],Region.usrcName AS Region,Source.usrcName AS [Source], " & _
           " leadtype.usrcName AS [Lead Type],Priority.usrcName AS [Priority],leadstage.usrcName AS [Lead Stage], " & _
           " T1.tName AS [Team],Emp.empName AS [Assigned To] " & _
           " FROM (((((((((((Enquiry RIGHT JOIN EnquiryProduct ON Enquiry.enqID = EnquiryProduct.enqID) " & _
           " LEFT JOIN Product ON EnquiryProduct.prodID = Product.prodID) " & _
           " LEFT JOIN Brand ON EnquiryProduct.bndID = Brand.bndID) " & _
           " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID)" & _
           " LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID)" & _
           " LEFT JOIN usrChild AS cusType ON Enquiry.enqCustType_usrcID = cusType.usrcID)" & _
           " LEFT JOIN usrChild AS leadtype ON Enquiry.enqType_usrcID = leadtype.usrcID)" & _
           " LEFT JOIN usrChild AS Priority ON Enquiry.enqPriority_usrcID = Priority.usrcID)" & _
           " LEFT JOIN usrChild AS leadstage ON Enquiry.enqStage_usrcID = leadstage.usrcID)" & _
           " LEFT JOIN Customer ON Enquiry.cusID = Customer.cusID)" & _
           " LEFT JOIN Employee AS Emp ON Enquiry.empID = Emp.empID) " & _
           " LEFT JOIN Team AS T1 ON T1.tID = Enquiry.tID " & ls_condition

            ' The base query is given to the builder first, so the date conditions added next are
            ' combined with it by GetQuery.
            With lObj_ConditionBuilder
                .BaseQuery = lq_BaseQuery

                ' The three If blocks below are mutually exclusive on the two picker check states.
                ' When neither picker is checked, no date bound is added. The column name is
                ' passed without a table prefix.
                If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                    .Add("enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value)

                End If

                ' Both checked gives an inclusive range, for example from the 1st to the 31st
                ' keeps enqDate >= 1st and <= 31st.
                If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                    .Add("enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value)
                    .Add("enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value)

                End If

                ' Only an upper bound applies when just the To picker is checked.
                If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                    .Add("enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value)

                End If

                ' This replaces the base text with the builder's combined query, so the ORDER BY
                ' must be appended after this line and not before.
                lq_BaseQuery = .GetQuery
            End With

            ' Rows are sorted by lead number, so all product lines of one enquiry appear together.
            lq_BaseQuery &= " ORDER BY Enquiry.enqID ASC"
            Return lq_BaseQuery

        Catch ex As Exception
            ' On any exception the message is shown in a dialog, and control leaves the Try
            ' without reaching the Return above.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        ' Reached only on the exception path.
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Function
#End Region

#Region "ENQUIRY MIS - COORDINATOR"

    ''' <summary>
    ''' Lists enquiries whose empID is 0, with no date or scope filtering. The condition variables
    ''' declared here are never read.
    ''' </summary>
    Private Function wf_Query_1104() As String
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim ls_condition As String = ""
        Dim lq_BaseQuery

        Dim lObj_ConditionBuilder As Object = New ClsConditionBuilder()
        lq_BaseQuery = String.Empty

        Try
            ' Time and date columns are formatted in SQL through ClsFieldParser, as hh:mm and
            ' dd-MM-yyyy, rather than returned raw. Status comes from sysChild, while the other
            ' lookups come from usrChild.
            lq_BaseQuery = "SELECT Enquiry.enqID AS [Lead No], Enquiry.enqDate AS [Lead Date], " & _
                        " " & _
                        ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Lead Time], " & _
                " Customer.cusName AS [Customer], Enquiry.enqName AS [Name], " & _
                " Enquiry.enqContactPerson AS [Contact Person], Enquiry.enqAddress AS [Address]," & _
                " Enquiry.enqTelephone as [Telephone No], Enquiry.enqMoblie AS [Mobile No], " & _
                " Enquiry.enqEmail AS [Email], Enquiry.enqWebsite AS [Website], CustomerType.usrcName AS [Customer Type]," & _
                " Region.usrcName AS [Region], " & _
                " Source.usrcName AS [Source], " & _
                " EnquiryType.usrcName AS [Lead Type], Priority.usrcName AS [Priority], EnquiryStage.usrcName AS [Lead Stage], " & _
                " Enquiry.enqRefferredBy AS [Refferred By],Enquiry.enqAttendedBy AS [Attended By], Enquiry.enqAmount AS [Amount], " & _
                " Enquiry.enqNextFupDate AS [Next Followup Date], " & _
                " " & ClsFieldParser.FormatTimeField("enqNextFupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Next Followup Time], Enquiry.enqNextFupRemarks AS [Next Followup Notes], " & _
                " " & ClsFieldParser.FormatDateField("enqRemindOn", ClsFieldParser.dateformat.ddMMyyyy, "-") & " AS [Remind On], " & _
                " Status.syscName AS [Closure], Enquiry.enqRemarks AS [Notes], " & _
                " Enquiry.enqClosureDate AS [Tentative Closure], Employee.empName AS [Assigned To]" & _
                " FROM ((((((((Enquiry LEFT JOIN Employee ON Enquiry.empID = Employee.empID) " & _
                " LEFT JOIN sysChild AS Status ON Enquiry.enqStatus_syscID = Status.syscID) " & _
                " LEFT JOIN usrChild AS EnquiryType ON Enquiry.enqType_usrcID = EnquiryType.usrcID) " & _
                " LEFT JOIN usrChild AS CustomerType ON Enquiry.enqCustType_usrcID = CustomerType.usrcID) " & _
                " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) " & _
                " LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID) " & _
                " LEFT JOIN Customer ON Enquiry.cusID = Customer.cusID)" & _
                " LEFT JOIN usrChild AS EnquiryStage ON Enquiry.enqStage_usrcID = EnquiryStage.usrcID) " & _
                " LEFT JOIN usrChild AS Priority ON Enquiry.enqPriority_usrcID = Priority.usrcID WHERE Enquiry.empID = 0 "

            ' The sort column is unqualified, so it relies on only one joined table exposing an
            ' EnqID column.
            lq_BaseQuery &= " Order by EnqID ASC"

            Return lq_BaseQuery

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = System.Windows.Forms.Cursors.Arrow
        ' This second Return gives a value on the exception path. If the exception was raised
        ' while building the query, the value is still String.Empty, because the assignment never
        ' completed.
        Return lq_BaseQuery
    End Function

#End Region

#End Region

#Region "FOLLOWUP"

#Region "FOLLOWUP MIS - US"
    ''' <summary>
    ''' Returns one row per follow-up record, with its enquiry's details attached. The scoping and
    ''' date handling mirror wf_Query_1103, but the date bounds apply to the follow-up date.
    ''' </summary>
    Private Function wf_Query_1201() As String
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim ls_condition As String = ""
        Dim lq_BaseQuery

        Dim lObj_ConditionBuilder As Object = New ClsConditionBuilder()
        lq_BaseQuery = String.Empty

        Try
            ' The scope filter tests Enquiry columns, not Followup columns, so a follow-up is
            ' included or excluded according to the owner and team of its enquiry.
            If lg_Edition = 5 Then
                'Check All
                Select Case CallingFrm
                    Case "My"
                        ls_condition = " WHERE Enquiry.empID =" & wl_Title_empID
                        If wl_Title_TeamID <> -1 Then
                            ls_condition = ls_condition & " AND Enquiry.tID =" & wl_Title_TeamID
                        End If
                    Case "Coordinator"
                        ls_condition = " WHERE Enquiry.empID =" & wl_Title_empID
                        If wl_Title_TeamID <> -1 Then
                            ls_condition = ls_condition & " AND Enquiry.tID =" & wl_Title_TeamID
                        End If
                    Case "Team"
                        If wl_Title_empID = 0 Then
                            ls_condition = " WHERE Enquiry.tID =" & wl_Title_TeamID
                        Else
                            ls_condition = " WHERE Enquiry.tID =" & wl_Title_TeamID
                            ls_condition = ls_condition & " AND Enquiry.empID=" & wl_Title_empID
                        End If
                    Case "Adhoc"
                        If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then
                            ls_condition = ls_condition & " WHERE Enquiry.empID=" & wl_Title_empID
                        ElseIf wl_Title_TeamID <> 0 And wl_Title_empID = 0 Then
                            ls_condition = ls_condition & " WHERE Enquiry.tID =" & wl_Title_TeamID
                        Else
                            ls_condition = ls_condition & " WHERE Enquiry.tID =" & wl_Title_TeamID
                            ls_condition = ls_condition & " AND Enquiry.empID=" & wl_Title_empID
                        End If
                    ' Same rule as in wf_Query_1103: TeamID -1 with a non-negative employee id
                    ' matches no branch and applies no filter.
                    Case "Organization"
                        If wl_Title_empID = -1 And wl_Title_TeamID = -1 Then
                            ls_condition = ""
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID = 0 Then
                            ls_condition = " WHERE Enquiry.tID =" & wl_Title_TeamID
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID >= 0 Then
                            ls_condition = " WHERE Enquiry.tID =" & wl_Title_TeamID
                            ls_condition = ls_condition & " AND Enquiry.empID=" & wl_Title_empID
                        End If
                End Select
            ElseIf wl_Title_empID > 0 Then
                'Check only Employees Own
                ls_condition = " WHERE Enquiry.empID= " & wl_Title_empID & " "
            End If
            ' Starting from Followup with LEFT JOINs keeps every follow-up row. Employee is joined
            ' through Enquiry.empID, so [Followed By] shows the enquiry's assigned employee, not a
            ' per-follow-up employee.
            lq_BaseQuery = "SELECT  Followup.fupDate AS [Followup Date], " & _
                " " & ClsFieldParser.FormatTimeField("fupTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Followup Time], " & _
                " FollowupType.usrcName AS [Followup Type], Followup.fupRemarks AS [Followup Notes]," & _
                " Customer.cusName AS [Customer], Enquiry.enqName AS [Name], Enquiry.enqContactPerson AS [Contact Person], " & _
                " Enquiry.enqAddress AS [Address], Enquiry.enqTelephone AS [Telephone No], Enquiry.enqMoblie AS [Mobile No]," & _
                " Enquiry.enqEmail AS [Email], Enquiry.enqWebsite AS [Website], CustomerType.usrcName AS [Customer Type]," & _
                " Region.usrcName AS [Region], " & _
                " Source.usrcName AS [Source], EnquiryType.usrcName AS [Lead Type], Priority.usrcName AS [Priority], " & _
                " Stage.usrcName AS [Lead Stage], Enquiry.enqRefferredBy AS [Refferred By], " & _
                " Followup.enqID AS [Lead No], Enquiry.enqDate AS [Lead Date], " & _
                " " & ClsFieldParser.FormatTimeField("enqTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Lead Time], " & _
                " Followup.fupNextDate AS [Next Followup Date], " & _
                " " & ClsFieldParser.FormatTimeField("fupNextTime", ClsFieldParser.TimeFormat.hhmm, ":") & " AS [Next Followup Time], " & _
                " Followup.fupNextRemarks AS [Followup History]," & _
                " " & ClsFieldParser.FormatDateField("enqRemindOn", ClsFieldParser.dateformat.ddMMyyyy, "-") & " AS [Remind On], " & _
                " T1.tName AS [Team],Employee.empName AS [Followed By] " & _
                " FROM ((((((((((Followup LEFT JOIN Enquiry ON Followup.enqID = Enquiry.enqID) " & _
                " LEFT JOIN Employee ON Employee.empID = Enquiry.empID) " & _
                " LEFT JOIN usrChild AS EnquiryType ON Enquiry.enqType_usrcID = EnquiryType.usrcID) " & _
                " LEFT JOIN usrChild AS CustomerType ON Enquiry.enqCustType_usrcID = CustomerType.usrcID) " & _
                " LEFT JOIN usrChild AS Region ON Enquiry.enqRegion_usrcID = Region.usrcID) " & _
                " LEFT JOIN Customer ON Enquiry.cusID = Customer.cusID)" & _
                " LEFT JOIN usrChild AS Source ON Enquiry.enqSource_usrcID = Source.usrcID) " & _
                " LEFT JOIN usrChild AS Stage ON Enquiry.enqStage_usrcID = Stage.usrcID) " & _
                " LEFT JOIN usrChild AS FollowupType ON Followup.fupType_usrcID = FollowupType.usrcID)" & _
                " LEFT JOIN usrChild AS Priority ON Enquiry.enqPriority_usrcID = Priority.usrcID)" & _
                " LEFT JOIN Team AS T1 ON T1.tID = Enquiry.tID " & ls_condition

            ' Same builder sequence as in wf_Query_1103: the base query is set first, then the
            ' date bounds are added, then GetQuery combines them.
            With lObj_ConditionBuilder
                .BaseQuery = lq_BaseQuery

                If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                    ' Filters on fupDate, the follow-up's own date, rather than on the enquiry
                    ' date.
                    .Add("fupDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value)
                End If

                If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                    .Add("fupDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value)
                    .Add("fupDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value)
                End If

                If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                    .Add("fupDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value)
                End If
                lq_BaseQuery = .GetQuery
            End With

            ' Sorting by lead number groups all follow-ups of one enquiry together. Within a lead,
            ' the order of follow-ups is left to the database.
            lq_BaseQuery &= " ORDER BY Followup.enqID ASC"
            Return lq_BaseQuery
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' As in wf_Query_1103, the cursor reset is reached only after a caught exception, and the
        ' function then ends without an explicit Return.
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Function

#End Region

#End Region

#Region "Variables"

#End Region

End Class
