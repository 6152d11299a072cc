Option Explicit On
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinChart
Partial Public Class frmMyMIS
    Inherits System.Windows.Forms.Form
    Implements IMaster

#Region "Common Functions"

    ''' <summary>
    ''' Counts quotations per team. The scope block below is repeated unchanged in the four query
    ''' functions that follow, so any change to scoping must be made in all five.
    ''' </summary>
    Private Function wf_Query_QuotTeam_1003() As String

        ' The wait cursor set here is reset to the arrow both before the normal Return and again
        ' after the Catch, so neither the success path nor the error path leaves it showing.
        Me.Cursor = Cursors.WaitCursor

        ' A new builder is made on every call, so date conditions from an earlier report never
        ' carry into this query. It sees the scope text only once that text is handed over as
        ' BaseQuery.
        Dim cbQueryBuilder As New ClsConditionBuilder
        Dim strQuery As String

        ' Everything that can throw, the builder calls included, sits inside this Try. The SQL is
        ' only built here, never run.
        Try
            ' The [%] column is the constant 0.01 on every row, not a computed share of the count.
            ' The left join keeps quotations with no matching team, and they are counted under a
            ' NULL team name.
            strQuery = "select Team.tName as [Team], Count(QuotationHeader.qhID) as [Count],0.01 AS [%] from QuotationHeader Left Join Team on QuotationHeader.tID=Team.tID"

            ' Only edition 5 applies the caller scope. A CallingFrm value that matches none of the
            ' cases adds no WHERE, so every quotation is counted.
            If lg_Edition = 5 Then
                ' CallingFrm is compared as exact text. A value differing in case or spacing, such
                ' as "team", matches no branch and falls through with no scope at all.
                Select Case CallingFrm
                    ' With employee 12 and team 3, the query gains an empID =12 condition followed
                    ' by AND tID =3. With team -1, only the employee condition is kept.
                    Case "My"
                        ' The ids are Long, so they are joined into the SQL text as plain numbers
                        ' without quotes.
                        strQuery &= " WHERE QuotationHeader.empID =" & wl_Title_empID & " "
                        ' Only -1 drops the team condition here, not 0. Team 0 still adds AND tID
                        ' =0, so only quotations stored with team 0 match.
                        If wl_Title_TeamID <> -1 Then
                            strQuery &= " AND QuotationHeader.tID =" & wl_Title_TeamID
                        End If
                    ' This case builds text identical to "My", so a change to one must be copied
                    ' to the other to keep the two scopes the same.
                    Case "Coordinator"
                        strQuery &= " WHERE QuotationHeader.empID =" & wl_Title_empID & " "
                        If wl_Title_TeamID <> -1 Then
                            strQuery &= " AND QuotationHeader.tID =" & wl_Title_TeamID
                        End If
                    ' The team id is used as given, even when it is -1, so this branch has no
                    ' whole-organisation fallback.
                    Case "Team"
                        ' An employee id of 0 means the whole team, with no employee condition.
                        If wl_Title_empID = 0 Then
                            ' Both branches start with the same team condition, and the Else only
                            ' adds the employee match. A team-plus-employee scope is therefore
                            ' always narrower than the team alone.
                            strQuery &= " WHERE QuotationHeader.tID =" & wl_Title_TeamID & " "
                        Else
                            strQuery &= " WHERE QuotationHeader.tID =" & wl_Title_TeamID
                            strQuery &= " AND QuotationHeader.empID=" & wl_Title_empID & " "
                        End If

                    ' The ids are compared with 0 here, not -1. For example, employee -1 with team
                    ' 0 takes the first branch and filters on empID=-1.
                    Case "Adhoc"
                        ' When exactly one id is zero, only the other id is filtered on. Any other
                        ' combination, both zero or both set, filters on team and employee
                        ' together.
                        If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then
                            strQuery &= " WHERE QuotationHeader.empID=" & wl_Title_empID
                        ElseIf wl_Title_TeamID <> 0 And wl_Title_empID = 0 Then
                            strQuery &= " WHERE QuotationHeader.tID =" & wl_Title_TeamID
                        Else
                            strQuery &= " WHERE QuotationHeader.tID =" & wl_Title_TeamID
                            strQuery &= " AND QuotationHeader.empID=" & wl_Title_empID
                        End If

                    ' Only the exact pair (-1, -1) skips filtering. Team 4 with employee -1
                    ' reaches the Else and filters on tID =4 AND empID=-1. Team -1 with employee 0
                    ' takes the middle branch and filters on tID =-1.
                    Case "Organization"
                        ' Both -1 means the whole organisation, so the query is left without a
                        ' WHERE.
                        If wl_Title_TeamID = -1 And wl_Title_empID = -1 Then
                            ' Assigning strQuery to itself changes nothing. Its effect is to keep
                            ' the pair (-1, -1) out of the two branches below.
                            strQuery = strQuery
                        ElseIf wl_Title_empID = 0 Then
                            strQuery &= " WHERE QuotationHeader.tID =" & wl_Title_TeamID & " "
                        Else
                            strQuery &= " WHERE QuotationHeader.tID =" & wl_Title_TeamID
                            strQuery &= " AND QuotationHeader.empID=" & wl_Title_empID & " "
                        End If
                End Select
            Else
                ' Other editions filter only on employee, and only when the id is positive. Zero
                ' or a negative id counts every employee.
                If wl_Title_empID > 0 Then strQuery &= " WHERE QuotationHeader.empID= " & wl_Title_empID & " "
            End If

            ' The scope text, WHERE included, becomes the builder's base here. strQuery is
            ' overwritten by GetQuery further down, so any text appended to it after this line and
            ' before that call would be lost.
            cbQueryBuilder.BaseQuery = strQuery
            ' Dates are filtered only while both pickers are enabled. With both unchecked, no date
            ' condition is added.
            If dtpFromDate.Enabled And dtpToDate.Enabled Then
                ' The three checks below cover each checked/unchecked pair that has at least one
                ' picker checked. They exclude one another, so at most one qhDate condition is
                ' added per call.
                If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                    ' From only: Nothing fills the second value, since a lower bound needs one
                    ' date. A From value showing 14:30 is passed as midnight of that day, so any
                    ' qhDate on that day still passes.
                    cbQueryBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, Nothing, True)
                End If

                If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                    ' The range passes .Date values, which are midnight of each chosen day, as
                    ' does the From bound above. The To bound below passes the picker Value
                    ' unchanged, time of day included.
                    cbQueryBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)
                End If

                If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                    cbQueryBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                End If
            End If
            ' From here strQuery holds the builder's output. The scope built above reaches the
            ' result only by way of BaseQuery.
            strQuery = cbQueryBuilder.GetQuery
            ' GROUP BY is appended only after GetQuery, so the date conditions the builder adds
            ' stay ahead of it.
            strQuery &= " GROUP BY  tName"
            Me.Cursor = Cursors.Arrow
            Return strQuery
        Catch ex As Exception
            ' After the message box, control leaves the Catch, resets the cursor and reaches End
            ' Function with no Return. The function then yields Nothing instead of a query string.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Function
    ''' <summary>
    ''' Sums ordered quantity per product rather than counting quotations. A quotation with no
    ''' detail lines still joins as one row with NULL product and NULL quantity. It therefore lands
    ''' in a NULL-named group whose sum is NULL.
    ''' </summary>
    Private Function wf_Query_QuotProd_1004() As String

        Me.Cursor = Cursors.WaitCursor

        Dim cbQueryBuilder As New ClsConditionBuilder
        Dim strQuery As String

        Try
            ' Each detail line becomes its own row, so a header's scope and date conditions apply
            ' to every one of its lines. For example, lines of 5, 2 and 1 for one product add 8 to
            ' that product's Count. A line whose prodID matches no Product row is summed into the
            ' NULL group. If both kinds occur, that group's sum holds only those lines'
            ' quantities, because SUM skips NULLs.
            strQuery = "select Product.prodName as [Product] , Sum(QuotationDetails.qdQty) AS [Count],0.01 AS [%] FROM ((QuotationHeader LEFT JOIN QuotationDetails on QuotationHeader.qhID=QuotationDetails.qhID)Left Join Product on QuotationDetails.prodID= Product.prodID)"

            ' Same scope rules as in wf_Query_QuotTeam_1003.
            If lg_Edition = 5 Then
                Select Case CallingFrm
                    Case "My"
                        strQuery &= " WHERE QuotationHeader.empID =" & wl_Title_empID & " "
                        If wl_Title_TeamID <> -1 Then
                            strQuery &= " AND QuotationHeader.tID =" & wl_Title_TeamID
                        End If
                    Case "Coordinator"
                        strQuery &= " WHERE QuotationHeader.empID =" & wl_Title_empID & " "
                        If wl_Title_TeamID <> -1 Then
                            strQuery &= " AND QuotationHeader.tID =" & wl_Title_TeamID
                        End If
                    Case "Team"
                        ' Team 0 is taken as a literal team id, not as "all teams", so it adds
                        ' WHERE tID =0.
                        If wl_Title_empID = 0 Then
                            strQuery &= " WHERE QuotationHeader.tID =" & wl_Title_TeamID & " "
                        Else
                            strQuery &= " WHERE QuotationHeader.tID =" & wl_Title_TeamID
                            strQuery &= " AND QuotationHeader.empID=" & wl_Title_empID & " "
                        End If
                    Case "Adhoc"
                        ' For example, employee 7 with team 2 fails both tests and reaches the
                        ' Else, giving tID =2 AND empID=7.
                        If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then
                            strQuery &= " WHERE QuotationHeader.empID=" & wl_Title_empID
                        ElseIf wl_Title_TeamID <> 0 And wl_Title_empID = 0 Then
                            strQuery &= " WHERE QuotationHeader.tID =" & wl_Title_TeamID
                        Else
                            strQuery &= " WHERE QuotationHeader.tID =" & wl_Title_TeamID
                            strQuery &= " AND QuotationHeader.empID=" & wl_Title_empID
                        End If
                    Case "Organization"
                        If wl_Title_TeamID = -1 And wl_Title_empID = -1 Then
                            strQuery = strQuery
                        ElseIf wl_Title_empID = 0 Then
                            strQuery &= " WHERE QuotationHeader.tID =" & wl_Title_TeamID & " "
                        Else
                            strQuery &= " WHERE QuotationHeader.tID =" & wl_Title_TeamID
                            strQuery &= " AND QuotationHeader.empID=" & wl_Title_empID & " "
                        End If
                End Select
            Else
                ' Outside edition 5, a negative employee id adds no WHERE at all. In edition 5,
                ' branches such as "My" write -1 into the filter as it stands.
                If wl_Title_empID > 0 Then strQuery &= " WHERE QuotationHeader.empID= " & wl_Title_empID & " "
            End If

            cbQueryBuilder.BaseQuery = strQuery
            If dtpFromDate.Enabled And dtpToDate.Enabled Then
                If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                    cbQueryBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, Nothing, True)
                End If

                If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                    ' One Between condition covers the whole range. From and To are not also added
                    ' as separate one-sided conditions, because the checks above exclude each
                    ' other.
                    cbQueryBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)
                End If

                If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                    cbQueryBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                End If
            End If
            strQuery = cbQueryBuilder.GetQuery
            ' Only the name is grouped, not prodID, so distinct products that share a prodName are
            ' merged into one row and their quantities summed together.
            strQuery &= " GROUP BY  Product.prodName"
            Me.Cursor = Cursors.Arrow
            Return strQuery
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Function
    ''' <summary>
    ''' Same quantity sum as the product query, grouped by the usrChild name reached through
    ''' Product.prodType_usrcID. Products with no matching usrChild row, and quotations with no
    ''' details, fall into one NULL-named group.
    ''' </summary>
    Private Function wf_Query_ProdType_100402() As String

        Me.Cursor = Cursors.WaitCursor

        Dim cbQueryBuilder As New ClsConditionBuilder
        Dim strQuery As String

        Try
            ' The three left joins run from header to details to product to usrChild. A row that
            ' fails to match at any link survives with a NULL usrcName, so orphans from every
            ' stage collect in one group. usrChild is matched on usrcID alone, with no further
            ' condition, so any usrChild row whose id equals prodType_usrcID is used.
            strQuery = "select usrChild.usrcName as [Product Type] , Sum(QuotationDetails.qdQty) AS [Count],0.01 AS [%] FROM(((QuotationHeader LEFT JOIN QuotationDetails on QuotationHeader.qhID=QuotationDetails.qhID) Left Join Product on QuotationDetails.prodID= Product.prodID)  Left Join usrChild on Product.prodType_usrcID=usrChild.usrcID)"

            ' Same scope rules as in wf_Query_QuotTeam_1003.
            If lg_Edition = 5 Then
                Select Case CallingFrm
                    Case "My"
                        strQuery &= " WHERE QuotationHeader.empID =" & wl_Title_empID & " "
                        If wl_Title_TeamID <> -1 Then
                            strQuery &= " AND QuotationHeader.tID =" & wl_Title_TeamID
                        End If
                    Case "Coordinator"
                        strQuery &= " WHERE QuotationHeader.empID =" & wl_Title_empID & " "
                        If wl_Title_TeamID <> -1 Then
                            strQuery &= " AND QuotationHeader.tID =" & wl_Title_TeamID
                        End If
                    Case "Team"
                        If wl_Title_empID = 0 Then
                            ' As in the other functions, team -1 with employee 0 is written as tID
                            ' =-1 here rather than dropping the team filter.
                            strQuery &= " WHERE QuotationHeader.tID =" & wl_Title_TeamID & " "
                        Else
                            strQuery &= " WHERE QuotationHeader.tID =" & wl_Title_TeamID
                            strQuery &= " AND QuotationHeader.empID=" & wl_Title_empID & " "
                        End If
                    Case "Adhoc"
                        If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then
                            strQuery &= " WHERE QuotationHeader.empID=" & wl_Title_empID
                        ElseIf wl_Title_TeamID <> 0 And wl_Title_empID = 0 Then
                            strQuery &= " WHERE QuotationHeader.tID =" & wl_Title_TeamID
                        Else
                            strQuery &= " WHERE QuotationHeader.tID =" & wl_Title_TeamID
                            strQuery &= " AND QuotationHeader.empID=" & wl_Title_empID
                        End If
                    Case "Organization"
                        If wl_Title_TeamID = -1 And wl_Title_empID = -1 Then
                            strQuery = strQuery
                        ElseIf wl_Title_empID = 0 Then
                            strQuery &= " WHERE QuotationHeader.tID =" & wl_Title_TeamID & " "
                        Else
                            strQuery &= " WHERE QuotationHeader.tID =" & wl_Title_TeamID
                            strQuery &= " AND QuotationHeader.empID=" & wl_Title_empID & " "
                        End If
                End Select
            Else
                If wl_Title_empID > 0 Then strQuery &= " WHERE QuotationHeader.empID= " & wl_Title_empID & " "
            End If

            cbQueryBuilder.BaseQuery = strQuery
            If dtpFromDate.Enabled And dtpToDate.Enabled Then
                If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                    cbQueryBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, Nothing, True)
                End If

                If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                    ' The Between bounds are both day values taken from the pickers. A time the To
                    ' picker may hold is not part of this condition.
                    cbQueryBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)
                End If

                If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                    cbQueryBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                End If
            End If
            strQuery = cbQueryBuilder.GetQuery
            ' Grouping by usrcName alone combines usrChild entries that share a name into one
            ' Product Type row, summing their quantities.
            strQuery &= " GROUP BY  usrChild.usrcName"
            Me.Cursor = Cursors.Arrow
            Return strQuery
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Function
    ''' <summary>
    ''' Counts detail lines per brand rather than summing quantity. For example, two lines of
    ''' quantity 5 and 2 for one brand give a count of 2. Count(qdID) skips NULLs, so a quotation
    ''' without details adds 0 to the NULL brand group.
    ''' </summary>
    Private Function wf_Query_prodBrand_1005() As String

        Me.Cursor = Cursors.WaitCursor

        Dim cbQueryBuilder As New ClsConditionBuilder
        Dim strQuery As String

        Try
            ' Brand is joined from the detail line's own bndID, not through Product, so the brand
            ' shown is whatever the line records. Count(qdID) counts lines whatever their
            ' quantity, so a line with quantity 0 still adds 1. A line whose bndID matches no
            ' Brand row is counted under the NULL brand.
            strQuery = "select Brand.bndName as [Brand] , Count(QuotationDetails.qdID) AS [Count],0.01 AS [%] FROM ((QuotationHeader LEFT JOIN QuotationDetails on QuotationHeader.qhID=QuotationDetails.qhID)Left Join Brand on QuotationDetails.bndID= Brand.bndID)"

            ' Same scope rules as in wf_Query_QuotTeam_1003.
            If lg_Edition = 5 Then
                Select Case CallingFrm
                    Case "My"
                        strQuery &= " WHERE QuotationHeader.empID =" & wl_Title_empID & " "
                        If wl_Title_TeamID <> -1 Then
                            strQuery &= " AND QuotationHeader.tID =" & wl_Title_TeamID
                        End If
                    Case "Coordinator"
                        ' The employee condition is always written for this case, so an employee
                        ' id of 0 filters on empID =0 rather than widening the scope.
                        strQuery &= " WHERE QuotationHeader.empID =" & wl_Title_empID & " "
                        If wl_Title_TeamID <> -1 Then
                            strQuery &= " AND QuotationHeader.tID =" & wl_Title_TeamID
                        End If
                    Case "Team"
                        If wl_Title_empID = 0 Then
                            strQuery &= " WHERE QuotationHeader.tID =" & wl_Title_TeamID & " "
                        Else
                            strQuery &= " WHERE QuotationHeader.tID =" & wl_Title_TeamID
                            strQuery &= " AND QuotationHeader.empID=" & wl_Title_empID & " "
                        End If
                    Case "Adhoc"
                        If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then
                            strQuery &= " WHERE QuotationHeader.empID=" & wl_Title_empID
                        ElseIf wl_Title_TeamID <> 0 And wl_Title_empID = 0 Then
                            strQuery &= " WHERE QuotationHeader.tID =" & wl_Title_TeamID
                        Else
                            strQuery &= " WHERE QuotationHeader.tID =" & wl_Title_TeamID
                            strQuery &= " AND QuotationHeader.empID=" & wl_Title_empID
                        End If
                    Case "Organization"
                        If wl_Title_TeamID = -1 And wl_Title_empID = -1 Then
                            strQuery = strQuery
                        ElseIf wl_Title_empID = 0 Then
                            strQuery &= " WHERE QuotationHeader.tID =" & wl_Title_TeamID & " "
                        Else
                            strQuery &= " WHERE QuotationHeader.tID =" & wl_Title_TeamID
                            strQuery &= " AND QuotationHeader.empID=" & wl_Title_empID & " "
                        End If
                End Select
            Else
                If wl_Title_empID > 0 Then strQuery &= " WHERE QuotationHeader.empID= " & wl_Title_empID & " "
            End If

            cbQueryBuilder.BaseQuery = strQuery
            If dtpFromDate.Enabled And dtpToDate.Enabled Then
                ' Dates are never filtered while either picker is disabled, even if both are
                ' checked.
                If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                    cbQueryBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, Nothing, True)
                End If

                If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                    cbQueryBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)
                End If

                If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                    cbQueryBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                End If
            End If
            strQuery = cbQueryBuilder.GetQuery
            ' Brands sharing a bndName fall into one group, because bndID is not grouped.
            strQuery &= " GROUP BY  Brand.bndName"
            Me.Cursor = Cursors.Arrow
            Return strQuery
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Function
    ''' <summary>
    ''' Counts quotations per customer. A header whose cusID has no Customer row is still counted,
    ''' under a NULL customer name.
    ''' </summary>
    Private Function wf_Query_CusName_1006() As String

        Me.Cursor = Cursors.WaitCursor

        Dim cbQueryBuilder As New ClsConditionBuilder
        Dim strQuery As String

        Try
            ' There is one join and no detail table, so each header yields one row unless Customer
            ' holds more than one row for the same cusID. In that case the header matches each of
            ' them and is counted once per match. For example, 3 quotations for one customer give
            ' that customer a Count of 3.
            strQuery = "select Customer.cusName as [Customer] , Count(QuotationHeader.qhID) AS [Count],0.01 AS [%] FROM QuotationHeader LEFT JOIN Customer on QuotationHeader.cusID= Customer.cusID"

            ' Same scope rules as in wf_Query_QuotTeam_1003.
            If lg_Edition = 5 Then
                Select Case CallingFrm
                    Case "My"
                        strQuery &= " WHERE QuotationHeader.empID =" & wl_Title_empID & " "
                        If wl_Title_TeamID <> -1 Then
                            strQuery &= " AND QuotationHeader.tID =" & wl_Title_TeamID
                        End If
                    Case "Coordinator"
                        strQuery &= " WHERE QuotationHeader.empID =" & wl_Title_empID & " "
                        If wl_Title_TeamID <> -1 Then
                            strQuery &= " AND QuotationHeader.tID =" & wl_Title_TeamID
                        End If
                    Case "Team"
                        If wl_Title_empID = 0 Then
                            strQuery &= " WHERE QuotationHeader.tID =" & wl_Title_TeamID & " "
                        Else
                            strQuery &= " WHERE QuotationHeader.tID =" & wl_Title_TeamID
                            strQuery &= " AND QuotationHeader.empID=" & wl_Title_empID & " "
                        End If
                    Case "Adhoc"
                        If wl_Title_empID <> 0 And wl_Title_TeamID = 0 Then
                            strQuery &= " WHERE QuotationHeader.empID=" & wl_Title_empID
                        ElseIf wl_Title_TeamID <> 0 And wl_Title_empID = 0 Then
                            strQuery &= " WHERE QuotationHeader.tID =" & wl_Title_TeamID
                        Else
                            strQuery &= " WHERE QuotationHeader.tID =" & wl_Title_TeamID
                            strQuery &= " AND QuotationHeader.empID=" & wl_Title_empID
                        End If
                    Case "Organization"
                        If wl_Title_TeamID = -1 And wl_Title_empID = -1 Then
                            strQuery = strQuery
                        ElseIf wl_Title_empID = 0 Then
                            strQuery &= " WHERE QuotationHeader.tID =" & wl_Title_TeamID & " "
                        Else
                            strQuery &= " WHERE QuotationHeader.tID =" & wl_Title_TeamID
                            strQuery &= " AND QuotationHeader.empID=" & wl_Title_empID & " "
                        End If
                End Select
            Else
                If wl_Title_empID > 0 Then strQuery &= " WHERE QuotationHeader.empID= " & wl_Title_empID & " "
            End If

            cbQueryBuilder.BaseQuery = strQuery
            If dtpFromDate.Enabled And dtpToDate.Enabled Then
                ' Both pickers must be Enabled for any date condition. A checked picker is ignored
                ' while either one is disabled.
                If dtpFromDate.Checked = True And dtpToDate.Checked = False Then
                    cbQueryBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.GreaterThanEquals, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, Nothing, True)
                End If

                If dtpFromDate.Checked = True And dtpToDate.Checked = True Then
                    cbQueryBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtpFromDate.Value.Date, dtpToDate.Value.Date, True)
                End If

                If dtpFromDate.Checked = False And dtpToDate.Checked = True Then
                    ' To only: Nothing again fills the unused second value, and the bound is the
                    ' picker Value itself rather than a day value.
                    cbQueryBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.LesserThanEquals, ClsConditionBuilder.DataType.DateType, dtpToDate.Value, Nothing, True)
                End If
            End If
            strQuery = cbQueryBuilder.GetQuery
            ' Grouping is by cusName, not cusID, so customers with the same name are merged into
            ' one row and their counts added.
            strQuery &= " GROUP BY  Customer.cusName"
            Me.Cursor = Cursors.Arrow
            Return strQuery
        Catch ex As Exception
            ' The exception surfaces only as this message box. It is not rethrown, so the only
            ' sign left for the caller is the Nothing result.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' This line is reached only after the Catch has run, because the success path has already
        ' returned above.
        Me.Cursor = Cursors.Arrow
    End Function

#End Region

End Class
