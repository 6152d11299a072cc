' Builds the SQL text for five grouped analyses: product quantity totals, product amount totals,
' follow-up counts per type, enquiry counts per status and enquiry counts per reason. Each
' function starts from a fixed SELECT with joins. It then appends owner filters on Enquiry.empID
' and Enquiry.tID, chosen from lg_Edition, CallingFrm, wl_Title_empID and wl_Title_TeamID, and
' hands the text to a new ClsConditionBuilder to add a date condition from dtpFromDate and
' dtpToDate. A GROUP BY is appended last. All five read the same form state and change nothing but
' the cursor; on any exception they show the message and return Nothing instead of query text.
Partial Public Class frmMyMIS
    Inherits System.Windows.Forms.Form
    Implements IMaster

#Region " Product Wise Count Analysis"

    ''' <summary>
    ''' Returns a query that totals EnquiryProduct.epQuantity per Product.prodName, so the [Count]
    ''' column is a summed quantity, not a number of rows. Enquiry is joined only so its empID, tID
    ''' and enqDate can be filtered.
    ''' </summary>
    Private Function wf_Query_1004() As String
        ' The wait cursor is set before the Try, so the Finally block that restores the arrow runs
        ' on a normal return and after a caught exception alike.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim l_cbuild As New ClsConditionBuilder
        Dim l_strQuery As String

        Try
            ' The first LEFT JOIN is wrapped in parentheses so the join to Enquiry applies to its
            ' result. A line whose prodID matches no Product still adds its quantity, under a NULL
            ' name. No percentage is computed here: [%] is the literal 0.01 on every row. The
            ' trailing space lets a WHERE be appended directly.
            l_strQuery = "SELECT Product.prodName AS [Product],SUM(epQuantity) AS [Count],0.01 AS [%] " & _
                    " FROM (EnquiryProduct " & _
                    "  LEFT JOIN Product " & _
                    "ON  Product.prodID = EnquiryProduct.prodID) " & _
                    " LEFT JOIN Enquiry ON Enquiry.enqID = EnquiryProduct.enqID "


            ' Only edition 5 chooses filters by CallingFrm. Every other edition filters by
            ' employee alone, and only when wl_Title_empID is positive. A CallingFrm value that
            ' matches no Case adds no filter at all.
            If lg_Edition = 5 Then

                Select Case CallingFrm

                    Case "My"

                        ' For My, the employee filter is always applied, even for an id of 0 or
                        ' -1. The team filter is added unless wl_Title_TeamID is -1. Example:
                        ' empID 12 with team 3 gives " WHERE Enquiry.empID =12  AND Enquiry.tID
                        ' =3".
                        l_strQuery = l_strQuery & _
                                            " WHERE Enquiry.empID =" & wl_Title_empID & " "
                        If wl_Title_TeamID <> -1 Then
                            l_strQuery = l_strQuery & _
                                                 " AND Enquiry.tID =" & wl_Title_TeamID
                        End If


                    Case "Coordinator"

                        ' Coordinator builds exactly the same text as My, so a change to one
                        ' branch has to be repeated in the other to keep them alike.
                        l_strQuery = l_strQuery & _
                                            " WHERE Enquiry.empID =" & wl_Title_empID & " "
                        If wl_Title_TeamID <> -1 Then
                            l_strQuery = l_strQuery & _
                                                 " AND Enquiry.tID =" & wl_Title_TeamID
                        End If

                    Case "Team"

                        ' An employee id of 0 selects the whole team. Any other value, -1
                        ' included, narrows the result to that employee inside the team.
                        If wl_Title_empID = 0 Then
                            l_strQuery = l_strQuery & _
                                                " WHERE Enquiry.tID =" & wl_Title_TeamID & " "
                        Else
                            l_strQuery = l_strQuery & _
                                                    " WHERE Enquiry.tID =" & wl_Title_TeamID
                            l_strQuery = l_strQuery & _
                                                    " AND Enquiry.empID=" & wl_Title_empID & " "
                        End If

                    Case "Adhoc"

                        ' Adhoc chooses by which id is zero. Employee 7 with team 0 gives only "
                        ' WHERE Enquiry.empID=7", and team 4 with employee 0 gives only the team
                        ' filter. Any other mix falls to the Else and filters on both ids,
                        ' including the case where both are zero.
                        If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then

                            l_strQuery = l_strQuery & _
                                        " WHERE Enquiry.empID=" & wl_Title_empID

                        ElseIf wl_Title_TeamID <> 0 And wl_Title_empID = 0 Then

                            l_strQuery = l_strQuery & _
                                        " WHERE Enquiry.tID =" & wl_Title_TeamID
                        Else
                            l_strQuery = l_strQuery & _
                                     " WHERE Enquiry.tID =" & wl_Title_TeamID
                            l_strQuery = l_strQuery & _
                                     " AND Enquiry.empID=" & wl_Title_empID
                        End If

                    Case "Organization"

                        ' When both ids are -1, no WHERE is added, so every enquiry is counted.
                        ' The self-assignment only marks that case.
                        If wl_Title_TeamID = -1 And wl_Title_empID = -1 Then

                            l_strQuery = l_strQuery

                        Else
                            ' In every other case the Team rule applies: employee 0 filters on the
                            ' team alone, and any other employee id filters on team and employee
                            ' together.
                            If wl_Title_empID = 0 Then
                                l_strQuery = l_strQuery & _
                                                  " WHERE Enquiry.tID =" & wl_Title_TeamID & " "
                            Else
                                l_strQuery = l_strQuery & _
                                                    " WHERE Enquiry.tID =" & wl_Title_TeamID
                                l_strQuery = l_strQuery & _
                                                        " AND Enquiry.empID=" & wl_Title_empID & " "
                            End If
                        End If

                End Select
            Else
                ' Outside edition 5, a zero or negative employee id leaves the query without a
                ' WHERE, so the totals cover all enquiries.
                If wl_Title_empID > 0 Then
                    l_strQuery = l_strQuery & _
                        " WHERE Enquiry.empID= " & wl_Title_empID & " "
                End If
            End If

            ' Depending on the branch taken above, the text handed to the builder may or may not
            ' already hold a WHERE.
            l_cbuild.BaseQuery = l_strQuery
            ' A date condition is added only while both pickers are enabled. Their Checked flags
            ' choose the form of the condition, and with neither checked no date condition is
            ' added.
            If dtpFromDate.Enabled And dtpToDate.Enabled Then
                If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                    ' With only the from date checked, enquiries dated on or after the start of
                    ' that day are kept.
                    l_cbuild.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value().Date, Nothing, True)
                End If
                If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                    ' The two-sided range and the from bound pass .Date, which drops the time of
                    ' day. The to-only bound passes the picker value with its time included.
                    l_cbuild.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value().Date, dtpToDate.Value().Date, True)
                End If
                If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                    l_cbuild.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value(), Nothing, True)
                End If
            End If
            ' GetQuery's result replaces the working text, which places the date condition ahead
            ' of the GROUP BY added next. Appending the GROUP BY before this call would leave the
            ' conditions after it.
            l_strQuery = l_cbuild.GetQuery()


            ' Grouping by name alone merges different products that share a prodName. All lines
            ' with no matching Product form one NULL group.
            l_strQuery = l_strQuery & " GROUP BY Product.prodName"
            Return l_strQuery

        Catch ex As Exception
            ' After the message box, no Return runs, so the function yields Nothing rather than
            ' query text.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
        End Try
    End Function

#End Region

#Region " Product Wise Value Analysis"

    ''' <summary>
    ''' Mirrors wf_Query_1004 filter for filter but sums EnquiryProduct.epAmount into a [Value]
    ''' column. Because the two are parallel copies, a filter change in one needs the same change in
    ''' the other.
    ''' </summary>
    Private Function wf_Query_1005() As String
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim l_cbuild As New ClsConditionBuilder
        Dim l_strQuery As String

        Try

            ' Uses the same joins as the quantity query. Lines with no Product row still add their
            ' amount under a NULL product name.
            l_strQuery = "SELECT Product.prodName AS [Product]," & _
                                      "SUM(epAmount) AS [Value],0.01 AS [%] " & _
                    " FROM (EnquiryProduct " & _
                    "  LEFT JOIN Product ON  Product.prodID = EnquiryProduct.prodID) " & _
                    " LEFT JOIN Enquiry ON Enquiry.enqID = EnquiryProduct.enqID "


            ' Each branch below writes its own WHERE, because this base query has none.
            If lg_Edition = 5 Then

                Select Case CallingFrm

                    Case "My"
                        l_strQuery = l_strQuery & _
                                            " WHERE Enquiry.empID =" & wl_Title_empID & " "
                        If wl_Title_TeamID <> -1 Then
                            l_strQuery = l_strQuery & _
                                                 " AND Enquiry.tID =" & wl_Title_TeamID
                        End If


                    Case "Coordinator"

                        l_strQuery = l_strQuery & _
                                            " WHERE Enquiry.empID =" & wl_Title_empID & " "
                        If wl_Title_TeamID <> -1 Then
                            l_strQuery = l_strQuery & _
                                                 " AND Enquiry.tID =" & wl_Title_TeamID
                        End If

                    Case "Team"

                        If wl_Title_empID = 0 Then
                            l_strQuery = l_strQuery & _
                                                " WHERE Enquiry.tID =" & wl_Title_TeamID & " "
                        Else
                            l_strQuery = l_strQuery & _
                                                    " WHERE Enquiry.tID =" & wl_Title_TeamID
                            l_strQuery = l_strQuery & _
                                                    " AND Enquiry.empID=" & wl_Title_empID & " "
                        End If

                    Case "Adhoc"

                        If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then

                            l_strQuery = l_strQuery & _
                                        " WHERE Enquiry.empID=" & wl_Title_empID

                        ElseIf wl_Title_TeamID <> 0 And wl_Title_empID = 0 Then

                            l_strQuery = l_strQuery & _
                                        " WHERE Enquiry.tID =" & wl_Title_TeamID
                        Else
                            ' This Else also catches both ids being zero, which yields " WHERE
                            ' Enquiry.tID =0 AND Enquiry.empID=0".
                            l_strQuery = l_strQuery & _
                                     " WHERE Enquiry.tID =" & wl_Title_TeamID
                            l_strQuery = l_strQuery & _
                                     " AND Enquiry.empID=" & wl_Title_empID
                        End If

                    Case "Organization"

                        ' When both ids are -1, no WHERE is added and amounts from every enquiry
                        ' are summed.
                        If wl_Title_TeamID = -1 And wl_Title_empID = -1 Then

                            l_strQuery = l_strQuery

                        Else
                            If wl_Title_empID = 0 Then
                                l_strQuery = l_strQuery & _
                                                  " WHERE Enquiry.tID =" & wl_Title_TeamID & " "
                            Else
                                l_strQuery = l_strQuery & _
                                                    " WHERE Enquiry.tID =" & wl_Title_TeamID
                                l_strQuery = l_strQuery & _
                                                        " AND Enquiry.empID=" & wl_Title_empID & " "
                            End If
                        End If

                End Select
            Else
                If wl_Title_empID > 0 Then
                    l_strQuery = l_strQuery & _
                        " WHERE Enquiry.empID= " & wl_Title_empID & " "
                End If
            End If


            l_cbuild.BaseQuery = l_strQuery
            ' Same date rule as the quantity query, applied to Enquiry.enqDate.
            If dtpFromDate.Enabled And dtpToDate.Enabled Then
                If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                    l_cbuild.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value().Date, Nothing, True)
                End If
                If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                    l_cbuild.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value().Date, dtpToDate.Value().Date, True)
                End If
                If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                    l_cbuild.Add("Enquiry.enqDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value(), Nothing, True)
                End If
            End If
            l_strQuery = l_cbuild.GetQuery()

            ' The GROUP BY is appended after GetQuery so any date condition comes before it.
            l_strQuery = l_strQuery & " GROUP BY Product.prodName"
            Return l_strQuery

        Catch ex As Exception
            ' A failure leaves the function without a Return, so it yields Nothing.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
        End Try
    End Function

#End Region

#Region " Type Wise Followup Count Analysis"

    ''' <summary>
    ''' Returns a query that counts Followup rows per follow-up type, using the usrChild name
    ''' reached through Followup.fupType_usrcID. Enquiry is joined only for the owner filters.
    ''' </summary>
    Private Function wf_Query_1101() As String
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim l_cbuild As New ClsConditionBuilder
        Dim l_strQuery As String

        Try

            ' COUNT(Followup.fupID) counts follow-ups, not enquiries. A follow-up whose type
            ' matches no usrChild row counts under a NULL type. Once a WHERE on Enquiry columns is
            ' added, follow-ups whose enqID finds no Enquiry drop out, because their joined empID
            ' and tID are NULL.
            l_strQuery = "SELECT usrChild.usrcName " & _
                                       "AS [Followup Type],COUNT(Followup.fupID) AS [Count], 0.01 AS [%] " & _
                                       "FROM (Followup LEFT JOIN usrChild " & _
                                       "ON Followup.fupType_usrcID = usrChild.usrcID) " & _
                                       "LEFT JOIN Enquiry ON Followup.enqID = Enquiry.enqID "


            ' Owner filters are chosen exactly as in the two product queries, and each branch
            ' starts its own WHERE.
            If lg_Edition = 5 Then

                Select Case CallingFrm

                    Case "My"

                        l_strQuery = l_strQuery & _
                                            " WHERE Enquiry.empID =" & wl_Title_empID & " "
                        If wl_Title_TeamID <> -1 Then
                            l_strQuery = l_strQuery & _
                                                 " AND Enquiry.tID =" & wl_Title_TeamID
                        End If


                    Case "Coordinator"

                        l_strQuery = l_strQuery & _
                                            " WHERE Enquiry.empID =" & wl_Title_empID & " "
                        If wl_Title_TeamID <> -1 Then
                            l_strQuery = l_strQuery & _
                                                 " AND Enquiry.tID =" & wl_Title_TeamID
                        End If

                    Case "Team"

                        If wl_Title_empID = 0 Then
                            l_strQuery = l_strQuery & _
                                                " WHERE Enquiry.tID =" & wl_Title_TeamID & " "
                        Else
                            l_strQuery = l_strQuery & _
                                                    " WHERE Enquiry.tID =" & wl_Title_TeamID
                            l_strQuery = l_strQuery & _
                                                    " AND Enquiry.empID=" & wl_Title_empID & " "
                        End If

                    Case "Adhoc"

                        ' Example: employee 0 with team 5 goes to the ElseIf and counts only
                        ' follow-ups on team 5 enquiries.
                        If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then

                            l_strQuery = l_strQuery & _
                                        " WHERE Enquiry.empID=" & wl_Title_empID

                        ElseIf wl_Title_TeamID <> 0 And wl_Title_empID = 0 Then

                            l_strQuery = l_strQuery & _
                                        " WHERE Enquiry.tID =" & wl_Title_TeamID
                        Else
                            l_strQuery = l_strQuery & _
                                     " WHERE Enquiry.tID =" & wl_Title_TeamID
                            l_strQuery = l_strQuery & _
                                     " AND Enquiry.empID=" & wl_Title_empID
                        End If

                    Case "Organization"

                        ' When both ids are -1, no WHERE is added, so follow-ups with no matching
                        ' Enquiry are counted as well.
                        If wl_Title_TeamID = -1 And wl_Title_empID = -1 Then

                            l_strQuery = l_strQuery

                        Else
                            If wl_Title_empID = 0 Then
                                l_strQuery = l_strQuery & _
                                                  " WHERE Enquiry.tID =" & wl_Title_TeamID & " "
                            Else
                                l_strQuery = l_strQuery & _
                                                    " WHERE Enquiry.tID =" & wl_Title_TeamID
                                l_strQuery = l_strQuery & _
                                                        " AND Enquiry.empID=" & wl_Title_empID & " "
                            End If
                        End If

                End Select
            Else
                ' Outside edition 5, only a positive employee id adds a filter.
                If wl_Title_empID > 0 Then
                    l_strQuery = l_strQuery & _
                        " WHERE Enquiry.empID= " & wl_Title_empID & " "
                End If
            End If
            l_cbuild.BaseQuery = l_strQuery
            If dtpFromDate.Enabled And dtpToDate.Enabled Then
                If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                    ' The date bound uses the unqualified column fupDate, which is the follow-up's
                    ' own date, not the enquiry's. Follow-ups are therefore counted by when they
                    ' happened.
                    l_cbuild.Add("fupDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value().Date, Nothing, True)
                End If
                If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                    l_cbuild.Add("fupDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value().Date, dtpToDate.Value().Date, True)
                End If
                If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                    l_cbuild.Add("fupDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value(), Nothing, True)
                End If
            End If
            ' As in the product queries, the date condition is merged in before the grouping is
            ' appended.
            l_strQuery = l_cbuild.GetQuery()

            ' Grouping by the type name merges any usrChild rows that share a name.
            l_strQuery = l_strQuery & " GROUP BY usrChild.usrcName"
            Return l_strQuery

        Catch ex As Exception
            ' On failure the message is shown and the function yields Nothing.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
        End Try
    End Function

#End Region


#Region " Status Wise Enquiry Count Analysis"


    ''' <summary>
    ''' Returns a query that counts enquiries per status name. The status name comes from sysChild,
    ''' joined on Enquiry.enqStatus_syscID, and the date range applies to enqStatusDate.
    ''' </summary>
    Private Function wf_Query_1201() As String
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim l_cbuild As New ClsConditionBuilder
        Dim l_strQuery As String

        Try


            ' The base query already carries a WHERE, so every owner filter below starts with AND
            ' instead. Because the join is LEFT, an enquiry whose status id matches no sysChild
            ' row gets a NULL syscID. The condition syscID > 0 drops such rows, so the join acts
            ' like an inner one.
            l_strQuery = "SELECT sysChild.syscName " & _
                            "AS [Status],Count(Enquiry.enqID) AS [Count], 0.01 AS [%] " & _
                            "FROM Enquiry LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID " & _
                            " WHERE sysChild.syscID > " & 0

            ' The branch choice is the same as in the other queries; only the leading WHERE
            ' becomes AND.
            If lg_Edition = 5 Then

                Select Case CallingFrm

                    Case "My"
                        ' Example: empID 12 with team -1 adds only " AND Enquiry.empID =12 " after
                        ' the status condition.
                        l_strQuery = l_strQuery & _
                                            " AND Enquiry.empID =" & wl_Title_empID & " "
                        If wl_Title_TeamID <> -1 Then
                            l_strQuery = l_strQuery & _
                                                 " AND Enquiry.tID =" & wl_Title_TeamID
                        End If


                    Case "Coordinator"

                        l_strQuery = l_strQuery & _
                                            " AND Enquiry.empID =" & wl_Title_empID & " "
                        If wl_Title_TeamID <> -1 Then
                            l_strQuery = l_strQuery & _
                                                 " AND Enquiry.tID =" & wl_Title_TeamID
                        End If

                    Case "Team"

                        If wl_Title_empID = 0 Then
                            l_strQuery = l_strQuery & _
                                                " AND Enquiry.tID =" & wl_Title_TeamID & " "
                        Else
                            l_strQuery = l_strQuery & _
                                                    " AND Enquiry.tID =" & wl_Title_TeamID
                            l_strQuery = l_strQuery & _
                                                    " AND Enquiry.empID=" & wl_Title_empID & " "
                        End If

                    Case "Adhoc"

                        ' Adhoc keeps the same zero-based choice: one id nonzero with the other
                        ' zero filters on that id alone, and any other mix filters on both.
                        If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then

                            l_strQuery = l_strQuery & _
                                        " AND Enquiry.empID=" & wl_Title_empID

                        ElseIf wl_Title_TeamID <> 0 And wl_Title_empID = 0 Then

                            l_strQuery = l_strQuery & _
                                        " AND Enquiry.tID =" & wl_Title_TeamID
                        Else
                            l_strQuery = l_strQuery & _
                                     " AND Enquiry.tID =" & wl_Title_TeamID
                            l_strQuery = l_strQuery & _
                                     " AND Enquiry.empID=" & wl_Title_empID
                        End If

                    Case "Organization"

                        ' When both ids are -1, only the status condition limits the count.
                        If wl_Title_TeamID = -1 And wl_Title_empID = -1 Then

                            l_strQuery = l_strQuery

                        Else
                            If wl_Title_empID = 0 Then
                                l_strQuery = l_strQuery & _
                                                  " AND Enquiry.tID =" & wl_Title_TeamID & " "
                            Else
                                l_strQuery = l_strQuery & _
                                                    " AND Enquiry.tID =" & wl_Title_TeamID
                                l_strQuery = l_strQuery & _
                                                        " AND Enquiry.empID=" & wl_Title_empID & " "
                            End If
                        End If

                End Select
            Else
                ' Outside edition 5, a positive employee id adds the only extra condition.
                If wl_Title_empID > 0 Then
                    l_strQuery = l_strQuery & _
                        " AND Enquiry.empID= " & wl_Title_empID & " "
                End If
            End If


            ' Unlike the product and follow-up queries, this base query always holds a WHERE when
            ' it reaches the builder.
            l_cbuild.BaseQuery = l_strQuery
            If dtpFromDate.Enabled And dtpToDate.Enabled Then
                If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                    ' Dates bound enqStatusDate, so enquiries are counted by when their status was
                    ' set, not by enquiry date.
                    l_cbuild.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value().Date, Nothing, True)
                End If
                If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                    l_cbuild.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value().Date, dtpToDate.Value().Date, True)
                End If
                If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                    l_cbuild.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value(), Nothing, True)
                End If
            End If

            ' GetQuery's text replaces the working query before the grouping is appended, which
            ' keeps the GROUP BY last.
            l_strQuery = l_cbuild.GetQuery()


            ' One row is returned per status name. Statuses that no enquiry uses produce no row.
            l_strQuery = l_strQuery & " GROUP BY sysChild.syscName"
            Return l_strQuery


        Catch ex As Exception
            ' A failure leaves the function without a Return, so it yields Nothing.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
        End Try
    End Function
#End Region

#Region " Reason Wise Enquiry Count Analysis"


    ''' <summary>
    ''' Returns a query that counts enquiries per reason name, reached through
    ''' Enquiry.enqReason_usrcID. Only enquiries whose enqStatus_syscID equals 1 are included, and
    ''' the date range applies to enqStatusDate.
    ''' </summary>
    Private Function wf_Query_1202() As String
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim l_cbuild As New ClsConditionBuilder
        Dim l_strQuery As String

        Try
            ' The fixed condition enqStatus_syscID=1 starts the WHERE, so every filter after it
            ' starts with AND. Enquiries with no matching reason row count under a NULL reason.
            ' Changing the status id here changes the enquiries counted in every branch.
            l_strQuery = "SELECT usrChild.usrcName " & _
                            "AS [Reason],Count(Enquiry.enqID) AS [Count], 0.01 AS [%] " & _
                            "FROM Enquiry LEFT JOIN usrChild " & _
                            "ON Enquiry.enqReason_usrcID= usrChild.usrcID " & _
                            " WHERE Enquiry.enqStatus_syscID=" & 1


            ' Owner filters follow the same edition and CallingFrm rules as the status query.
            If lg_Edition = 5 Then

                Select Case CallingFrm

                    Case "My"
                        l_strQuery = l_strQuery & _
                                            " AND Enquiry.empID =" & wl_Title_empID & " "
                        If wl_Title_TeamID <> -1 Then
                            l_strQuery = l_strQuery & _
                                                 " AND Enquiry.tID =" & wl_Title_TeamID
                        End If


                    Case "Coordinator"

                        l_strQuery = l_strQuery & _
                                            " AND Enquiry.empID =" & wl_Title_empID & " "
                        If wl_Title_TeamID <> -1 Then
                            l_strQuery = l_strQuery & _
                                                 " AND Enquiry.tID =" & wl_Title_TeamID
                        End If

                    Case "Team"

                        ' Employee 0 counts the whole team's enquiries; any other employee id
                        ' narrows the count to that employee within the team.
                        If wl_Title_empID = 0 Then
                            l_strQuery = l_strQuery & _
                                                " AND Enquiry.tID =" & wl_Title_TeamID & " "
                        Else
                            l_strQuery = l_strQuery & _
                                                    " AND Enquiry.tID =" & wl_Title_TeamID
                            l_strQuery = l_strQuery & _
                                                    " AND Enquiry.empID=" & wl_Title_empID & " "
                        End If

                    Case "Adhoc"

                        If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then

                            l_strQuery = l_strQuery & _
                                        " AND Enquiry.empID=" & wl_Title_empID

                        ElseIf wl_Title_TeamID <> 0 And wl_Title_empID = 0 Then

                            l_strQuery = l_strQuery & _
                                        " AND Enquiry.tID =" & wl_Title_TeamID
                        Else
                            l_strQuery = l_strQuery & _
                                     " AND Enquiry.tID =" & wl_Title_TeamID
                            l_strQuery = l_strQuery & _
                                     " AND Enquiry.empID=" & wl_Title_empID
                        End If

                    Case "Organization"

                        ' When both ids are -1, only the status condition and any date condition
                        ' remain.
                        If wl_Title_TeamID = -1 And wl_Title_empID = -1 Then

                            l_strQuery = l_strQuery

                        Else
                            If wl_Title_empID = 0 Then
                                l_strQuery = l_strQuery & _
                                                  " AND Enquiry.tID =" & wl_Title_TeamID & " "
                            Else
                                l_strQuery = l_strQuery & _
                                                    " AND Enquiry.tID =" & wl_Title_TeamID
                                l_strQuery = l_strQuery & _
                                                        " AND Enquiry.empID=" & wl_Title_empID & " "
                            End If
                        End If

                End Select
            Else
                ' Outside edition 5, a zero or negative employee id adds nothing.
                If wl_Title_empID > 0 Then
                    l_strQuery = l_strQuery & _
                        " AND Enquiry.empID= " & wl_Title_empID & " "
                End If
            End If


            ' The builder receives a query that already holds the status condition, and any date
            ' condition is added to it.
            l_cbuild.BaseQuery = l_strQuery
            If dtpFromDate.Enabled And dtpToDate.Enabled Then
                If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                    ' With only the from date checked, enquiries whose status date falls on or
                    ' after the start of that day are kept.
                    l_cbuild.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value().Date, Nothing, True)
                End If
                If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                    l_cbuild.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value().Date, dtpToDate.Value().Date, True)
                End If
                If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                    l_cbuild.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value(), Nothing, True)
                End If
            End If

            ' The builder's output becomes the working text, so the date condition comes before
            ' the GROUP BY.
            l_strQuery = l_cbuild.GetQuery()


            ' Grouping by reason name merges usrChild rows that share a name into one count.
            l_strQuery = l_strQuery & " GROUP BY usrChild.usrcName"
            Return l_strQuery


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            ' The cursor returns to the arrow on every path, including after the error box.
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
        End Try
    End Function
#End Region



End Class
