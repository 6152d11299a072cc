' Builds the SQL text for three quotation reports on the reports form: item detail lines, tax
' lines and terms lines, each joined back to its quotation header. Each builder first turns the
' form's scope fields (lg_Edition, CallingFrm, wl_Title_empID, wl_Title_TeamID) into an
' employee/team filter fragment. It then gives a base SELECT to a ClsConditionBuilder, which adds
' an optional date range from the two date pickers, and finally appends the sort order. The detail
' query puts its scope filter inside the base SELECT as a WHERE clause. The tax and terms queries
' end their base SELECT in WHERE 1=1 and append AND fragments after the date conditions. The
' methods only return text and share nothing with each other except the form's fields and cursor.
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared

Partial Public Class frmReports
    Inherits Form

#Region "My Report Queries"

    ''' <summary>
    ''' Returns the SELECT for quotation line items. Each header is left-joined to its details,
    ''' products, brands, customer, creator and team, so a header with no detail rows still yields
    ''' one row with empty item columns.
    ''' </summary>
    Private Function wf_Query_1302() As String
        ' The result is set to Nothing up front, so a run that ends in the Catch returns Nothing
        ' instead of a partial query.
        wf_Query_1302 = Nothing
        Me.Cursor = Cursors.WaitCursor
        Dim myDetailedQuery As String = ""
        Dim objCnd = New ClsConditionBuilder
        Dim myQuery = String.Empty

        Try

            ' Edition 5 picks the scope filter by calling screen. Every other edition goes to the
            ' Else below.
            If lg_Edition = 5 Then
                Select Case CallingFrm
                    ' "My" and "Coordinator" build the same filter: always the employee, plus the
                    ' team unless the team ID is -1. For example, employee 7 in team 3 gives "
                    ' WHERE qh.empID =7 AND qh.tID =3".
                    Case "My"
                        myDetailedQuery = " WHERE qh.empID =" & wl_Title_empID
                        If Not wl_Title_TeamID = -1 Then
                            myDetailedQuery = myDetailedQuery & " AND qh.tID =" & wl_Title_TeamID
                        End If

                    Case "Coordinator"
                        myDetailedQuery = " WHERE qh.empID =" & wl_Title_empID & " "
                        If Not wl_Title_TeamID = -1 Then
                            myDetailedQuery = myDetailedQuery & " AND qh.tID =" & wl_Title_TeamID
                        End If
                    Case "Team"
                        ' An employee ID of 0 means the whole team, so only the team is filtered.
                        ' Any other value, including -1, also filters on that employee.
                        If wl_Title_empID = 0 Then
                            myDetailedQuery = " WHERE qh.tID =" & wl_Title_TeamID & " "
                        Else
                            myDetailedQuery = " WHERE qh.tID =" & wl_Title_TeamID
                            myDetailedQuery = myDetailedQuery & " AND qh.empID=" & wl_Title_empID & " "
                        End If

                    Case "Adhoc"
                        ' Not binds tighter than And here, so the test reads (empID <> 0) And
                        ' (TeamID = 0). When exactly one ID is non-zero, only that ID is filtered.
                        ' When both are non-zero or both are zero, the Else filters on both, so
                        ' employee 0 with team 0 yields " WHERE qh.tID =0 AND qh.empID=0".
                        If Not wl_Title_empID = 0 And wl_Title_TeamID = 0 Then
                            myDetailedQuery = myDetailedQuery & " WHERE qh.empID=" & wl_Title_empID

                        ElseIf Not wl_Title_TeamID = 0 And wl_Title_empID = 0 Then
                            myDetailedQuery = myDetailedQuery & " WHERE qh.tID =" & wl_Title_TeamID
                        Else
                            myDetailedQuery = myDetailedQuery & " WHERE qh.tID =" & wl_Title_TeamID
                            myDetailedQuery = myDetailedQuery & " AND qh.empID=" & wl_Title_empID
                        End If

                    Case "Organization"
                        ' -1 for both IDs means the whole organization, with no filter. A team of
                        ' 0 or more with employee 0 filters by team alone; with an employee of 0
                        ' or more it filters by both. Any other mix, such as team -1 with employee
                        ' 0, matches no branch and leaves the filter empty.
                        If wl_Title_empID = -1 And wl_Title_TeamID = -1 Then
                            myDetailedQuery = ""
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID = 0 Then
                            myDetailedQuery = " WHERE qh.tID =" & wl_Title_TeamID & " "
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID >= 0 Then
                            myDetailedQuery = " WHERE qh.tID =" & wl_Title_TeamID
                            myDetailedQuery = myDetailedQuery & " AND qh.empID=" & wl_Title_empID & " "
                        End If

                End Select
            Else
                ' Outside edition 5 only the employee can narrow the report, and only when its ID
                ' is positive. An ID of 0 or -1 returns every quotation.
                If wl_Title_empID > 0 Then
                    myDetailedQuery = " WHERE qh.empID= " & wl_Title_empID & " "
                End If

            End If
            ' The scope fragment is joined straight onto the last join, so here it must begin with
            ' " WHERE". The six opening parentheses pair with the six LEFT JOINs that come before
            ' the team join.
            myQuery = " SELECT qh.qhno AS [Quotation No]," & _
                      "qh.qhdate AS [Quotation Date], " & _
                      "cus.cusName AS [Customer]," & _
                      "qh.qhName AS [Name], " & _
                      "Product.prodName AS [Product], " & _
                      "Product.prodCode AS [Product Code], " & _
                      "Brand.bndName AS [Brand], " & _
                      "qd.qdModel AS [Model] ," & _
                      "qd.qdUnit AS [Unit], " & _
                      "qd.qdDescription AS [Description], " & _
                      "qd.qdRate AS [Rate], " & _
                      "qd.qdQty AS [Quantity], qd.qdAmount AS [Amount], " & _
                      " T1.tName AS [Team], emp.empName AS [Created By] " & _
                      " FROM ((((((QuotationHeader AS qh LEFT JOIN QuotationDetails AS qd ON qh.qhID = qd.qhID)" & _
                      " LEFT JOIN Enquiry ON Enquiry.enqID = qh.enqID)" & _
                      " LEFT JOIN Product ON Product.prodID = qd.prodID) " & _
                      " LEFT JOIN Brand ON Brand.bndID = qd.bndID) " & _
                      " LEFT JOIN Customer As cus ON qh.cusID = cus.cusID)" & _
                      " LEFT JOIN Employee As emp ON qh.empID = emp.empID)" & _
                      " LEFT JOIN Team AS T1 ON T1.tID = qh.tID " & myDetailedQuery

            ' The scoped SELECT becomes the builder's base. Date conditions are added to it
            ' through Add, and the combined text is read back through GetQuery.
            objCnd.BaseQuery = myQuery

            ' The three checks cover each picker combination. From only gives qhdate >= from, both
            ' give a closed range with two conditions on the same column, and to only gives qhdate
            ' <= to. When neither picker is checked, no date condition is added.
            If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                objCnd.Add("qhdate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value)

            End If

            If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                objCnd.Add("qhdate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value)
                objCnd.Add("qhdate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value)

            End If

            If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                objCnd.Add("qhdate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value)

            End If

            myQuery = objCnd.GetQuery

            ' The sort is appended last so that it follows every condition. This report orders by
            ' quotation number, not by date.
            myQuery += " ORDER BY qhno ASC"

            Return myQuery

        Catch ex As Exception
            ' The error is only shown to the user. Control then leaves the Try, the cursor goes
            ' back to the arrow, and the function returns Nothing.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Exit Try
        End Try
        Me.Cursor = Cursors.Arrow
    End Function


    ''' <summary>
    ''' Returns the SELECT for quotation tax lines. It starts from QuotationTax and left-joins up to
    ''' the header, enquiry, customer, creator, tax and team, so every tax row appears. The scope
    ''' rules match the detail query, but each fragment starts with " AND" because the base text
    ''' ends in WHERE 1=1. No result is set before the Catch, so that path returns Nothing, the
    ''' default for String.
    ''' </summary>
    Private Function wf_Query_1303() As String
        Me.Cursor = Cursors.WaitCursor
        Dim myDetailedQuery As String = ""
        Dim objCnd = New ClsConditionBuilder
        Dim myQuery = String.Empty

        Try

            ' The branches are the same as in the detail query but produce AND fragments. For
            ' example, Team with team 4 and employee 0 gives " AND qh.tID =4 ".
            If lg_Edition = 5 Then
                Select Case CallingFrm
                    Case "My"
                        myDetailedQuery = " AND qh.empID =" & wl_Title_empID
                        If Not wl_Title_TeamID = -1 Then
                            myDetailedQuery = myDetailedQuery & " AND qh.tID =" & wl_Title_TeamID
                        End If

                    Case "Coordinator"
                        myDetailedQuery = " AND qh.empID =" & wl_Title_empID & " "
                        If Not wl_Title_TeamID = -1 Then
                            myDetailedQuery = myDetailedQuery & " AND qh.tID =" & wl_Title_TeamID
                        End If
                    Case "Team"
                        If wl_Title_empID = 0 Then
                            myDetailedQuery = " AND qh.tID =" & wl_Title_TeamID & " "
                        Else
                            myDetailedQuery = " AND qh.tID =" & wl_Title_TeamID
                            myDetailedQuery = myDetailedQuery & " AND qh.empID=" & wl_Title_empID & " "
                        End If

                    Case "Adhoc"
                        If Not wl_Title_empID = 0 And wl_Title_TeamID = 0 Then
                            myDetailedQuery = myDetailedQuery & " AND qh.empID=" & wl_Title_empID

                        ElseIf Not wl_Title_TeamID = 0 And wl_Title_empID = 0 Then
                            myDetailedQuery = myDetailedQuery & " AND qh.tID =" & wl_Title_TeamID
                        Else
                            myDetailedQuery = myDetailedQuery & " AND qh.tID =" & wl_Title_TeamID
                            myDetailedQuery = myDetailedQuery & " AND qh.empID=" & wl_Title_empID
                        End If

                    Case "Organization"
                        If wl_Title_empID = -1 And wl_Title_TeamID = -1 Then
                            myDetailedQuery = ""
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID = 0 Then
                            myDetailedQuery = " AND qh.tID =" & wl_Title_TeamID & " "
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID >= 0 Then
                            myDetailedQuery = " AND qh.tID =" & wl_Title_TeamID
                            myDetailedQuery = myDetailedQuery & " AND qh.empID=" & wl_Title_empID & " "
                        End If

                End Select
            Else
                If wl_Title_empID > 0 Then
                    myDetailedQuery = " AND qh.empID= " & wl_Title_empID & " "
                End If

            End If

            ' Five opening parentheses pair with the five joins before the team join. WHERE 1=1
            ' gives every later AND condition a clause to attach to, whether or not dates or scope
            ' add anything.
            myQuery = "SELECT qh.qhNo AS [Quotation No], qh.qhDate AS [Quotation Date], " & _
                      "cus.cusName AS [Customer], qh.qhName AS [Name],  " & _
                      "t.taxName AS [Tax Name], " & _
                      "qt.qtaxTaxableItem AS [Taxable Items], " & _
                      "qt.qtaxTaxableAmount AS [Taxable Amount], " & _
                      "qt.qtaxPercentage AS [Percentage],  " & _
                      "qt.qtaxAmount AS [Amount], T1.tName AS [Team], emp.empName AS [Created By]  " & _
                      " FROM (((((QuotationTax qt LEFT JOIN QuotationHeader qh ON qh.qhID =qt.qhID) " & _
                      "LEFT JOIN Enquiry enq ON enq.enqID =qh.enqID) " & _
                      "LEFT JOIN Customer cus ON cus.cusID =qh.cusID) " & _
                      " LEFT JOIN Employee As emp ON qh.empID = emp.empID)" & _
                      " LEFT JOIN Tax t ON t.taxID =qt.taxID) " & _
                      " LEFT JOIN Team AS T1 ON T1.tID = qh.tID " & _
                      " WHERE 1=1 "
            ' Here the base text carries no scope filter. Only the date conditions go through the
            ' builder.
            objCnd.BaseQuery = myQuery

            If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                objCnd.Add("qhDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value)
            End If

            If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                objCnd.Add("qhDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value)
                objCnd.Add("qhDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value)

            End If

            If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                objCnd.Add("qhDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value)
            End If

            ' At this point the text holds the base SELECT plus any date conditions and nothing
            ' else.
            myQuery = objCnd.GetQuery

            ' The scope fragment is added after GetQuery, so it follows any date conditions. An
            ' empty fragment leaves the date-filtered text unchanged.
            myQuery &= myDetailedQuery
            ' Unlike the detail query, rows are ordered by quotation date.
            myQuery &= " Order by qh.qhDate ASC"

            Return myQuery
        Catch ex As Exception
            ' Same error handling as the detail query: the message is shown, the cursor is reset
            ' below, and Nothing is returned.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Exit Try
        End Try
        Me.Cursor = Cursors.Arrow
    End Function

    ''' <summary>
    ''' Returns the SELECT for quotation terms, one row per QuotationTerms record with its header's
    ''' number, date, name and customer. It joins no employee or team table. The scope fragment
    ''' still filters on qh.empID and qh.tID, which come from the header. Otherwise it follows the
    ''' tax query step for step.
    ''' </summary>
    Private Function wf_Query_1304() As String
        Me.Cursor = Cursors.WaitCursor
        Dim myDetailedQuery As String = ""
        Dim objCnd = New ClsConditionBuilder
        Dim myQuery = String.Empty

        Try

            If lg_Edition = 5 Then
                Select Case CallingFrm
                    Case "My"
                        myDetailedQuery = " AND qh.empID =" & wl_Title_empID
                        If Not wl_Title_TeamID = -1 Then
                            myDetailedQuery = myDetailedQuery & " AND qh.tID =" & wl_Title_TeamID
                        End If

                    Case "Coordinator"
                        myDetailedQuery = " AND qh.empID =" & wl_Title_empID & " "
                        If Not wl_Title_TeamID = -1 Then
                            myDetailedQuery = myDetailedQuery & " AND qh.tID =" & wl_Title_TeamID
                        End If
                    Case "Team"
                        If wl_Title_empID = 0 Then
                            myDetailedQuery = " AND qh.tID =" & wl_Title_TeamID & " "
                        Else
                            myDetailedQuery = " AND qh.tID =" & wl_Title_TeamID
                            myDetailedQuery = myDetailedQuery & " AND qh.empID=" & wl_Title_empID & " "
                        End If

                    Case "Adhoc"
                        If Not wl_Title_empID = 0 And wl_Title_TeamID = 0 Then
                            myDetailedQuery = myDetailedQuery & " AND qh.empID=" & wl_Title_empID

                        ElseIf Not wl_Title_TeamID = 0 And wl_Title_empID = 0 Then
                            myDetailedQuery = myDetailedQuery & " AND qh.tID =" & wl_Title_TeamID
                        Else
                            myDetailedQuery = myDetailedQuery & " AND qh.tID =" & wl_Title_TeamID
                            myDetailedQuery = myDetailedQuery & " AND qh.empID=" & wl_Title_empID
                        End If

                    Case "Organization"
                        If wl_Title_empID = -1 And wl_Title_TeamID = -1 Then
                            myDetailedQuery = ""
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID = 0 Then
                            myDetailedQuery = " AND qh.tID =" & wl_Title_TeamID & " "
                        ElseIf wl_Title_TeamID >= 0 And wl_Title_empID >= 0 Then
                            myDetailedQuery = " AND qh.tID =" & wl_Title_TeamID
                            myDetailedQuery = myDetailedQuery & " AND qh.empID=" & wl_Title_empID & " "
                        End If

                End Select
            Else
                If wl_Title_empID > 0 Then
                    myDetailedQuery = " AND qh.empID= " & wl_Title_empID & " "
                End If

            End If

            ' Two opening parentheses pair with the two joins before the customer join. The base
            ' again ends in WHERE 1=1 for the conditions appended later.
            myQuery = "SELECT qh.qhNo AS [Quotation No], qh.qhDate AS [Quotation Date], " & _
                      " cus.cusName AS [Customer], qh.qhName AS [Name], " & _
                      " qtc.qtTerms AS [Terms] " & _
                      " FROM ((QuotationTerms qtc LEFT JOIN QuotationHeader qh ON qh.qhID =qtc.qhID) " & _
                      "LEFT JOIN Enquiry enq ON enq.enqID =qh.enqID) LEFT JOIN Customer cus ON cus.cusID =qh.cusID " & _
                      " WHERE 1=1 "
            objCnd.BaseQuery = myQuery

            If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                objCnd.Add("qhDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value)
            End If

            If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                objCnd.Add("qhDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value)
                objCnd.Add("qhDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value)

            End If

            If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                objCnd.Add("qhDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value)
            End If

            ' The builder returns the base plus date conditions. The scope fragment is still to be
            ' added.
            myQuery = objCnd.GetQuery

            ' As in the tax query, the scope fragment is added after the date conditions and
            ' before the sort by quotation date.
            myQuery &= myDetailedQuery
            myQuery &= " Order by qh.qhDate ASC"

            Return myQuery
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Exit Try
        End Try
        Me.Cursor = Cursors.Arrow
    End Function


#End Region

End Class
