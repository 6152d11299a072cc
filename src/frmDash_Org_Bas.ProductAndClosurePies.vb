' Fills two pie-chart controls with current-month figures: one sums enquiry product quantities per
' product name, the other counts enquiries per status. Each method gets month bounds from
' clsApp.DatePeriod, has ClsConditionBuilder add a date-range filter to a base query, then appends
' GROUP BY and binds the resulting table after relabelling null groups. Both mouse-move handlers
' move focus to the chart under the pointer.
Imports System.Windows.Forms
Imports System.Data.SqlClient

Partial Public Class frmDash_Org_Bas
    Inherits System.Windows.Forms.Form

    Private Sub wp_Fill_Piechart_LeadProducts()
        Me.Cursor = Cursors.WaitCursor
        Dim lDtFm, lDtTo As Date
        Dim oCnd As New ClsConditionBuilder
        Try
            ' Supplies the bounds that the Between condition below uses.
            clsApp.DatePeriod.Current.Month(lDtFm, lDtTo)
            Dim Qry, TmpQry As String
            Dim dtCnt As DataTable
            Qry = " SELECT prod.prodName AS [Product],SUM(ep.epQuantity) AS [SUM], 0.01 AS [%] " & _
                    "FROM (EnquiryProduct as ep  LEFT JOIN Product as prod ON ep.prodID = prod.prodID) " & _
                    " LEFT JOIN Enquiry as enq ON enq.enqID=ep.enqID "


            oCnd.BaseQuery = Qry
            oCnd.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, lDtFm, lDtTo, True)
            TmpQry = oCnd.GetQuery
            ' GROUP BY is appended only after GetQuery, so the builder's date filter lands before
            ' the grouping clause.
            Qry = TmpQry & " GROUP BY prod.prodName"

            dtCnt = clsDataStore.Access.FillStatement(Qry)
            ' Every row is checked, so a null Product is relabelled to " - No-Product - " in any
            ' position.
            gp_LabelNullGroup(dtCnt, "Product", " - No-Product - ")

            ' Binding happens after relabelling, so the chart never shows a null name.
            ucPieChartLead.DataSource = dtCnt
            ' Clearing the local reference does not detach the table from the chart, which still
            ' holds it as DataSource.
            dtCnt = Nothing
            oCnd = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
        ' Because the Catch shows the error and does not rethrow, the cursor is reset after a
        ' failure too.
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_Fill_Piechart_Closure()
        Me.Cursor = Cursors.WaitCursor
        Dim lDtFm, lDtTo As Date
        Dim oCnd As New ClsConditionBuilder
        Try
            clsApp.DatePeriod.Current.Month(lDtFm, lDtTo)
            Dim Qry, TmpQry As String
            Dim dtCnt As DataTable

            Qry = "SELECT sysChild.syscName AS [Status]," & _
                    "Count(Enquiry.enqID) AS [Count], " & _
                    "0.01 AS [%] FROM Enquiry " & _
                    "LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID  " & _
                    "WHERE sysChild.syscID > 0 "
            oCnd.BaseQuery = Qry
            oCnd.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, lDtFm, lDtTo, True)
            TmpQry = oCnd.GetQuery
            Qry = TmpQry & " GROUP BY sysChild.syscName"

            dtCnt = clsDataStore.Access.FillStatement(Qry)
            ' A Status can still be null here when a matched record has a null name.
            gp_LabelNullGroup(dtCnt, "Status", " - No-Status - ")

            ucPcClosure.DataSource = dtCnt
            dtCnt = Nothing
            oCnd = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ucPieChartLead_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ucPieChartLead.MouseMove
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Focus is requested on every mouse move over the chart, with the wait cursor shown
            ' only for the call.
            ucPieChartLead.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ucPcClosure_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ucPcClosure.MouseMove
        Me.Cursor = Cursors.WaitCursor
        Try
            ucPcClosure.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
