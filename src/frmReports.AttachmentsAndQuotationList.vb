' Builds the SQL text for two report grids, one listing files attached to leads and one listing
' quotations. Both functions follow the same path. First, a WHERE clause is picked from
' lg_Edition, the calling context in CallingFrm, and the selected IDs wl_Title_empID and
' wl_Title_TeamID. That clause is appended to a fixed SELECT and handed to a ClsConditionBuilder,
' which adds date conditions from dtpFromDate and dtpToDate before an ORDER BY is tacked on. Those
' form fields must be set before either function is called, and no query is run here, only text
' returned.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win


Partial Public Class frmReports
    Inherits System.Windows.Forms.Form
#Region "Quotation Follow-Up"

    ''' <summary>
    ''' Returns the attachment-list query; on an exception it shows a message box and the caller
    ''' receives Nothing.
    ''' </summary>
    Private Function wf_Query_1205() As String 'Return string query

        Dim result As String
        Me.Cursor = Cursors.WaitCursor
        Dim wSql_Co As String = ""
        ' Declared As Object, so with Option Strict Off the BaseQuery, Add and GetQuery calls
        ' below are bound at run time.
        Dim Sqry_eF_F As Object
        Sqry_eF_F = New ClsConditionBuilder
        Dim wSql_eF_F As Object = String.Empty

        Dim Sqry_eF As ClsConditionBuilder
        Sqry_eF = New ClsConditionBuilder

        Try
            ' Only edition 5 scopes rows by the calling context; any other edition filters by
            ' employee alone.
            If lg_Edition = 5 Then
                Dim dblnk As String = CallingFrm

                Select Case dblnk

                    ' My and Coordinator build the same clause: always the employee, plus the team
                    ' unless the team ID is -1, which stands for all team members.
                    Case "My" ' My Report
                        wSql_Co = " WHERE Enquiry.empID =" & wl_Title_empID
                        If wl_Title_TeamID <> -1 Then 'for Particular TeamMember
                            wSql_Co = wSql_Co & " AND Enquiry.tID =" & wl_Title_TeamID
                        Else 'for all TeamMember

                        End If

                    Case "Coordinator"
                        wSql_Co = " WHERE Enquiry.empID =" & wl_Title_empID
                        If wl_Title_TeamID <> -1 Then 'for Particular TeamMember
                            wSql_Co = wSql_Co & " AND Enquiry.tID =" & wl_Title_TeamID
                        Else 'for all TeamMember
                            'For All TeamMember(E.G.) - Teammember1, Teammember2 For Coordinator
                        End If

                    ' Team always filters by team; an employee ID of 0 keeps the whole team, any
                    ' other value narrows it to that member.
                    Case "Team"
                        If wl_Title_empID = 0 Then
                            wSql_Co = " WHERE Enquiry.tID =" & wl_Title_TeamID
                        Else
                            wSql_Co = " WHERE Enquiry.tID =" & wl_Title_TeamID
                            wSql_Co = wSql_Co & " AND Enquiry.empID=" & wl_Title_empID
                        End If

                    ' wSql_Co is still empty here, so the concatenation just starts the clause.
                    ' With employee 7 and team 0 it becomes WHERE Enquiry.empID=7; with both IDs
                    ' nonzero, or both zero, both conditions are applied.
                    Case "Adhoc"
                        If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then
                            wSql_Co = wSql_Co & " WHERE Enquiry.empID=" & wl_Title_empID
                        ElseIf wl_Title_TeamID <> 0 And wl_Title_empID = 0 Then
                            wSql_Co = wSql_Co & " WHERE Enquiry.tID =" & wl_Title_TeamID
                        Else
                            wSql_Co = wSql_Co & " WHERE Enquiry.tID =" & wl_Title_TeamID
                            wSql_Co = wSql_Co & " AND Enquiry.empID=" & wl_Title_empID
                        End If


                    Case "Organization" 'for all Coordinator

                        ' -1 for both IDs means no filter. Team 3 with employee 0 gives WHERE
                        ' Enquiry.tID =3, and team 3 with employee 7 adds AND Enquiry.empID=7. Any
                        ' other mix, such as team 3 with employee -1, matches no branch and leaves
                        ' the clause empty, so every row is returned.
                        If wl_Title_empID = -1 And wl_Title_TeamID = -1 Then
                            wSql_Co = ""
                            'For All TeamMember(E.G.) - Teammember1, Teammember2 For Coordinator
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID = 0 Then
                            wSql_Co = " WHERE Enquiry.tID =" & wl_Title_TeamID
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID >= 0 Then

                            wSql_Co = " WHERE Enquiry.tID =" & wl_Title_TeamID
                            wSql_Co = wSql_Co & " AND Enquiry.empID=" & wl_Title_empID
                        End If

                End Select
            Else 'Employee for My Report
                ' An employee ID of 0 or less leaves the query unfiltered.
                If wl_Title_empID > 0 Then
                    wSql_Co = " WHERE Enquiry.empID= " & wl_Title_empID & " "
                End If
            End If 'for Employee.
            ' The LEFT JOINs keep each attachment row even when its lead, document type, employee
            ' or team has no match, leaving nulls in those columns. When a WHERE clause is present
            ' it tests Enquiry columns, so attachments without a matching lead drop out.
            wSql_eF_F = "SELECT EnquiryFTP.enqID AS [Lead No],enqName AS [Customer], " & _
                        "EnquiryFTP.efFileName AS [File Name],  " & _
                        "EnquiryFTP.efDate As [Date], " & _
                        "usrChild.usrcName As [Document Type], " & _
                        "EnquiryFTP.efRemarks AS [Notes], " & _
                        "T1.tName AS [Team], " & _
                        "emp.empName AS [Attached By] " & _
                        "  FROM (((EnquiryFTP LEFT JOIN Enquiry ON EnquiryFTP.enqID = Enquiry.enqID) " & _
                        "LEFT JOIN usrChild ON EnquiryFTP.efType_usrcID = usrChild.usrcID)  " & _
                        "LEFT JOIN Employee AS emp ON Enquiry.empID=emp.empID)  " & _
                        "LEFT JOIN Team AS T1 ON T1.tID = Enquiry.tID " & wSql_Co
            ' The scope clause is already part of the base text given to the builder; the date
            ' conditions below are added through the builder on top of it.
            Sqry_eF_F.BaseQuery = wSql_eF_F
            'from date
            If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                ' The three date branches are exclusive: from only gives efDate >= from, both give
                ' a closed range, to only gives efDate <= to, and with neither checked no date
                ' condition is added.
                Sqry_eF_F.Add("efDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                    ClsConditionBuilder.DataType.DateType, dtpFromDate.Value)
            End If
            If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                ' With from date F and to date T both checked, two conditions are added, efDate >=
                ' F and efDate <= T, so both ends are inclusive.
                Sqry_eF_F.Add("efDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                 ClsConditionBuilder.DataType.DateType, dtpFromDate.Value)
                Sqry_eF_F.Add("efDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
                ClsConditionBuilder.DataType.DateType, dtpToDate.Value)
            End If
            If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                Sqry_eF_F.Add("efDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
               ClsConditionBuilder.DataType.DateType, dtpToDate.Value)
            End If

            wSql_eF_F = Sqry_eF_F.GetQuery
            ' ORDER BY is appended after GetQuery so it comes after every condition; the highest
            ' lead number is listed first.
            wSql_eF_F = wSql_eF_F & " order by EnquiryFTP.enqID desc"
            result = wSql_eF_F
            Return result

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        ' Reached only after an exception, because the Try block returns directly; result is still
        ' unassigned here.
        Me.Cursor = Cursors.Arrow
        Return result

    End Function
#End Region
#Region "Quotation list"

    ''' <summary>
    ''' Returns the quotation-list query, built the same way as wf_Query_1205 but scoped and dated
    ''' on QuotationHeader (qh) columns instead of Enquiry.
    ''' </summary>
    Private Function wf_Query_1301() As String 'Return string query

        Dim result As String
        Me.Cursor = Cursors.WaitCursor
        Dim wSql_Co As String = ""
        Dim Sqry_Q As Object
        Sqry_Q = New ClsConditionBuilder
        Dim wSql_Q As Object = String.Empty

        Try
            If lg_Edition = 5 Then
                Dim dblnk As String = CallingFrm

                Select Case dblnk

                    ' Same scope rules as the attachment query, applied to qh.empID and qh.tID, so
                    ' a quotation is matched by its own employee and team rather than those of its
                    ' lead.
                    Case "My" ' My Report
                        wSql_Co = " WHERE qh.empID =" & wl_Title_empID
                        If wl_Title_TeamID <> -1 Then 'for Particular TeamMember

                            wSql_Co = wSql_Co & " AND qh.tID =" & wl_Title_TeamID

                        Else 'for all TeamMember

                        End If

                    Case "Coordinator"
                        wSql_Co = " WHERE qh.empID =" & wl_Title_empID & " "
                        If wl_Title_TeamID <> -1 Then 'for Particular TeamMember

                            wSql_Co = wSql_Co & " AND qh.tID =" & wl_Title_TeamID

                        Else 'for all TeamMember
                            'For All TeamMember(E.G.) - Teammember1, Teammember2 For Coordinator
                        End If

                    Case "Team"
                        If wl_Title_empID = 0 Then
                            wSql_Co = " WHERE qh.tID =" & wl_Title_TeamID & " "
                        Else
                            wSql_Co = " WHERE qh.tID =" & wl_Title_TeamID

                            wSql_Co = wSql_Co & " AND qh.empID=" & wl_Title_empID & " "
                        End If

                    ' With team 4 and employee 0 the clause is WHERE qh.tID =4; with both IDs zero
                    ' it becomes WHERE qh.tID =0 AND qh.empID=0.
                    Case "Adhoc"
                        If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then
                            wSql_Co = wSql_Co & " WHERE qh.empID=" & wl_Title_empID
                        ElseIf wl_Title_TeamID <> 0 And wl_Title_empID = 0 Then
                            wSql_Co = wSql_Co & " WHERE qh.tID =" & wl_Title_TeamID
                        Else
                            wSql_Co = wSql_Co & " WHERE qh.tID =" & wl_Title_TeamID
                            wSql_Co = wSql_Co & " AND qh.empID=" & wl_Title_empID
                        End If


                    Case "Organization" 'for all Coordinator

                        If wl_Title_empID = -1 And wl_Title_TeamID = -1 Then
                            wSql_Co = ""
                            'For All TeamMember(E.G.) - Teammember1, Teammember2 For Coordinator
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID = 0 Then
                            wSql_Co = " WHERE qh.tID =" & wl_Title_TeamID & " "
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID >= 0 Then

                            wSql_Co = " WHERE qh.tID =" & wl_Title_TeamID
                            wSql_Co = wSql_Co & " AND qh.empID=" & wl_Title_empID & " "
                        End If

                End Select
            Else 'Employee for My Report
                If wl_Title_empID > 0 Then
                    wSql_Co = " WHERE qh.empID= " & wl_Title_empID & " "
                End If
            End If 'for Employee.

            ' Customer comes from the quotation's own cusID, and the scope filters test only qh
            ' columns, so quotations without a matching lead are still listed.
            wSql_Q = "SELECT qh.qhno AS [Quotation No],qh.qhdate AS [Quotation Date], cus.cusName AS [Customer], qh.qhName AS [Name], " & _
                        "qh.qhContactPerson AS [Contact Person], qh.qhAddress AS [Address], qh.qhTaxNo AS [Tax No], " & _
                        "quotType.usrcName AS [Type], qh.qhgrossamount AS [Gross Amount],qh.qhtaxamount AS [Tax Amount], " & _
                        "qh.qhnetamount AS [Net Amount], T1.tName AS [Team], Employee.empName AS [Created By] " & _
                        " FROM ((((QuotationHeader AS qh LEFT JOIN Enquiry ON qh.enqID = Enquiry.enqID) " & _
                        "LEFT JOIN Employee ON qh.empID = Employee.empID) LEFT JOIN Customer As cus ON qh.cusID = cus.cusID) " & _
                        "LEFT JOIN usrChild As quotType ON qh.qhType_usrcID = quotType.usrcID) LEFT JOIN Team AS T1 ON qh.tID = T1.tID " & wSql_Co

            Sqry_Q.BaseQuery = wSql_Q
            'from date
            If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                ' Same three exclusive date branches as the attachment query, here on qhdate.
                Sqry_Q.Add("qhdate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                    ClsConditionBuilder.DataType.DateType, dtpFromDate.Value)
            End If
            If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                Sqry_Q.Add("qhdate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, _
                 ClsConditionBuilder.DataType.DateType, dtpFromDate.Value)
                Sqry_Q.Add("qhdate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
                ClsConditionBuilder.DataType.DateType, dtpToDate.Value)
            End If
            If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                Sqry_Q.Add("qhdate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, _
               ClsConditionBuilder.DataType.DateType, dtpToDate.Value)
            End If

            wSql_Q = Sqry_Q.GetQuery
            ' Sorted by quotation number ascending, the opposite direction to the attachment list.
            wSql_Q = wSql_Q & " ORDER BY qhno ASC"
            result = wSql_Q
            Return result

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        ' As in wf_Query_1205, only reached after an exception, with result still unassigned.
        Me.Cursor = Cursors.Arrow
        Return result

    End Function
#End Region
End Class
