' Refreshes a dashboard form's counts and charts for the employee in ObjectForm.gl_EmpID, with
' wp_Fill as the entry point. wp_Fill first runs the count fillers, then picks one filler per
' chart by matching that chart's label text. Each pie filler writes its own case text back to the
' label, so the breakdown last chosen is the one a later wp_Fill repeats. The pie fillers share
' one pattern: they get a date range from clsApp.DatePeriod.Current.Month, build a grouped count
' query through ClsConditionBuilder, relabel the null group, and bind the table to a chart. Each
' also sets a ws_PieChartTitle_* field to the name of the breakdown shown.
Imports Infragistics.UltraChart.Data.Styles
Imports Infragistics.UltraChart.Data.Series
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.UltraChart.Resources.Appearance
Imports Infragistics.UltraChart.Data
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win

Partial Public Class frmDash_My
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "variables"

    ''' <summary>
    ''' The chart that wp_Fill_Piechart_Closure and wp_Fill_Piechart_Won bind their tables to; the
    ''' closure label decides which of the two fills it.
    ''' </summary>
    Private WithEvents ucPcClosure As Infragistics.Win.UltraWinChart.UltraChart
    Private WithEvents chtOverview As Infragistics.Win.UltraWinChart.UltraChart
    Private WithEvents ucPieChartProducts As Infragistics.Win.UltraWinChart.UltraChart
#End Region

#Region "Form"

    ''' <summary>
    ''' With an empty body, the function returns the Boolean default, False.
    ''' </summary>
    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

    End Function

    Public Sub wp_Add() Implements ITransaction.wp_Add

    End Sub

    Public Sub wp_Clear() Implements ITransaction.wp_Clear

    End Sub

    Public Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    Public Sub wp_Edit() Implements ITransaction.wp_Edit

    End Sub

    ''' <summary>
    ''' Checks view rights of module.
    ''' </summary>
    Private Sub wp_CheckViewRights()
        ' The flag starts as False, because Nothing converts to False for a Boolean. Whatever
        ' value it holds after wf_CheckModuleRights becomes wb_CanExportToExcel.
        Try
            Dim blnCanViewRights As Boolean = Nothing
            wf_CheckModuleRights(42, blnCanViewRights)
            wb_CanExportToExcel = blnCanViewRights
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub


    ''' <summary>
    ''' Filling the fields
    ''' </summary>
    Public Sub wp_Fill() Implements ITransaction.wp_Fill
        ' All calls share one Try, so an exception that escapes any call skips every later call
        ' and shows a single message box. The pie fillers below catch their own exceptions, so a
        ' failure in one of them does not stop the rest.
        Try
            Call wp_Fill_New()
            Call wp_Fill_Open()
            Call wp_Fill_Won()
            Call wp_Fill_Lost()
            Call wp_Fill_Cancel()
            Call wp_Fill_FupContacted()
            Call wp_Fill_Quotation()
            Call wp_Fill_Discount_Amount()
            Call wp_Fill_Tax_Amount()

            'Piechart: Quotations
            Select Case lblPchartQuotation.Text
                Case "Quotation Type ..."
                    Call wp_Fill_Piechart_QuotType()
                Case "Brand ..."
                    Call wp_Fill_Piechart_QuotBrand()
                Case "Customer ..."
                    Call wp_Fill_Piechart_QuotCustomers()
            End Select

            'BarChart: Quotations
            Select Case lblQuotationChart.Text
                Case "Monthly ..."
                    Call wp_Fill_QuotationChart_Monthly()
                Case "Daily ..."
                    Call wp_Fill_QuotationChart_Daily()
            End Select

            'Piechart :Product
            Call wp_Fill_Piechart_QuotProduct()

            'Piechart: Leads
            Select Case lblPchartLead.Text
                Case "Products ..."
                    Call wp_Fill_Piechart_LeadProducts()
                Case "Region ..."
                    Call wp_Fill_Piechart_Region()
                Case "Lead Type ..."
                    Call wp_Fill_Piechart_LeadType()
                Case "Source ..."
                    Call wp_Fill_Piechart_Soruce()
                Case "Priority ..."
                    Call wp_Fill_Piechart_Priority()
                Case "Stage ..."
                    Call wp_Fill_Piechart_Stage()
            End Select

            'Piechart:Closure
            Select Case lblPchartClosure.Text
                Case "Closure ..."
                    Call wp_Fill_Piechart_Closure()
                Case "Won ..."
                    Call wp_Fill_Piechart_Won()
                Case "Lost ..."
                    Call wp_Fill_Piechart_Lost()
                Case "Cancel ..."
                    Call wp_Fill_Piechart_Cancel()
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub


    ''' <summary>
    ''' Fill the Piechart: Lead Type.
    ''' </summary>
    Private Sub wp_Fill_Piechart_LeadType()
        ' The dates are declared uninitialised and filled by DatePeriod.Current.Month before the
        ' query is built.
        Dim dtFirst As Date
        Dim dtLast As Date
        ' The wait cursor is set before the Try, and the arrow cursor is restored after End Try.
        ' That way the cursor comes back whether the query succeeds or its exception is caught.
        Me.Cursor = Cursors.WaitCursor
        Dim clsCondition As New ClsConditionBuilder
        Try
            Me.lblPchartLead.Text = "Lead Type ..."
            ws_PieChartTitle_Lead = "Lead Type"
            clsApp.DatePeriod.Current.Month(dtFirst, dtLast)
            ' The LEFT JOIN keeps enquiries whose type id matches no usrChild row; they form one
            ' group with a null name. For example, 3 enquiries typed "Phone" and 2 with an
            ' unmatched type give ("Phone", 3, 0.01) and (null, 2, 0.01). The [%] column is the
            ' constant 0.01 in every row, and nothing here changes it.
            Dim sSql As String = " SELECT usrChild.usrcName AS [Lead Type]," & _
                                    "Count(Enquiry.enqID) AS [Count], 0.01 AS [%] " & _
                                "FROM Enquiry " & _
                                "LEFT JOIN usrChild ON Enquiry.enqType_usrcID = usrChild.usrcID  " & _
                                "WHERE Enquiry.empID = " & ObjectForm.gl_EmpID & " "
            ' The base query already ends in a WHERE clause, so the builder adds the date
            ' condition after the employee filter.
            clsCondition.BaseQuery = sSql
            ' Only enquiries whose enqDate lies between dtFirst and dtLast are counted.
            clsCondition.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtFirst, dtLast, True)
            sSql = clsCondition.GetQuery
            ' GROUP BY is appended after GetQuery because it must follow every WHERE condition the
            ' builder produced.
            sSql += " GROUP BY usrChild.usrcName"
            Dim dt As DataTable = clsDataStore.Access.FillStatement(sSql)
            ' An empty month returns no rows, and the chart gets the empty table.
            If dt.Rows.Count > 0 Then
                ' Every row is checked for the null group, so a null name in any row gets the
                ' label.
                gp_LabelNullGroup(dt, "Lead Type", " - No-Lead-Type - ")
            End If
            Me.ucPieChartLead.DataSource = dt
            ' Clearing the local variable leaves the chart holding the table through its
            ' DataSource.
            dt = Nothing
            clsCondition = Nothing
        Catch exc As Exception
            MsgBox(exc.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Fill the Piechart: Region.
    ''' </summary>
    Private Sub wp_Fill_Piechart_Region()
        Dim dtFirst As Date
        Dim dtLast As Date
        Me.Cursor = Cursors.WaitCursor
        Dim clsCondition As New ClsConditionBuilder
        Try
            ' Like every lead filler, this one writes its case text to lblPchartLead, so wp_Fill
            ' repeats the Region breakdown until another is picked.
            Me.lblPchartLead.Text = "Region ..."
            ws_PieChartTitle_Lead = "Region"
            clsApp.DatePeriod.Current.Month(dtFirst, dtLast)
            ' This query matches the lead type query except that the join uses enqRegion_usrcID,
            ' so enquiries are grouped by region name.
            Dim sSql As String = " SELECT usrChild.usrcName AS [Region]," & _
                                    "Count(Enquiry.enqID) AS [Count], 0.01 AS [%] " & _
                                "FROM Enquiry " & _
                                "LEFT JOIN usrChild ON Enquiry.enqRegion_usrcID = usrChild.usrcID  " & _
                                "WHERE Enquiry.empID = " & ObjectForm.gl_EmpID & " "
            clsCondition.BaseQuery = sSql
            clsCondition.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtFirst, dtLast, True)
            sSql = clsCondition.GetQuery
            sSql += " GROUP BY usrChild.usrcName"
            Dim dt As DataTable = clsDataStore.Access.FillStatement(sSql)
            If dt.Rows.Count > 0 Then
                ' Every row is checked, as in the lead type chart.
                gp_LabelNullGroup(dt, "Region", " - No-Region - ")
            End If
            ' This replaces whatever breakdown ucPieChartLead showed before.
            Me.ucPieChartLead.DataSource = dt
            dt = Nothing
            clsCondition = Nothing
        Catch exc As Exception
            MsgBox(exc.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Fill the Piechart: Source.
    ''' </summary>
    Private Sub wp_Fill_Piechart_Soruce()
        Dim dtFirst As Date
        Dim dtLast As Date
        Me.Cursor = Cursors.WaitCursor
        Dim clsCondition As New ClsConditionBuilder
        Try
            Me.lblPchartLead.Text = "Source ..."
            ws_PieChartTitle_Lead = "Source"
            clsApp.DatePeriod.Current.Month(dtFirst, dtLast)
            ' Enquiries are grouped by source through enqSource_usrcID. An unmatched source id
            ' falls into the null group, which is labelled below.
            Dim sSql As String = " SELECT usrChild.usrcName AS [Source]," & _
                                    "Count(Enquiry.enqID) AS [Count], 0.01 AS [%] " & _
                                "FROM Enquiry " & _
                                "LEFT JOIN usrChild ON Enquiry.enqSource_usrcID = usrChild.usrcID  " & _
                                "WHERE Enquiry.empID = " & ObjectForm.gl_EmpID & " "
            clsCondition.BaseQuery = sSql
            clsCondition.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtFirst, dtLast, True)
            sSql = clsCondition.GetQuery
            sSql += " GROUP BY usrChild.usrcName"
            Dim dt As DataTable = clsDataStore.Access.FillStatement(sSql)
            If dt.Rows.Count > 0 Then
                ' Every row is checked for a null source, as in the lead type chart.
                gp_LabelNullGroup(dt, "Source", " - No-Source - ")
            End If
            Me.ucPieChartLead.DataSource = dt
            dt = Nothing
            clsCondition = Nothing
        Catch exc As Exception
            MsgBox(exc.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Fill the Piechart: Priority.
    ''' </summary>
    Private Sub wp_Fill_Piechart_Priority()
        Dim dtFirst As Date
        Dim dtLast As Date
        Me.Cursor = Cursors.WaitCursor
        Dim clsCondition As New ClsConditionBuilder
        Try
            Me.lblPchartLead.Text = "Priority ..."
            ws_PieChartTitle_Lead = "Priority"
            clsApp.DatePeriod.Current.Month(dtFirst, dtLast)
            ' Enquiries are grouped by priority through enqPriority_usrcID, with the same enqDate
            ' range and employee filter.
            Dim sSql As String = " SELECT usrChild.usrcName AS [Priority]," & _
                                    "Count(Enquiry.enqID) AS [Count], 0.01 AS [%] " & _
                                "FROM Enquiry " & _
                                "LEFT JOIN usrChild ON Enquiry.enqPriority_usrcID = usrChild.usrcID  " & _
                                "WHERE Enquiry.empID = " & ObjectForm.gl_EmpID & " "
            clsCondition.BaseQuery = sSql
            clsCondition.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtFirst, dtLast, True)
            sSql = clsCondition.GetQuery
            sSql += " GROUP BY usrChild.usrcName"
            Dim dt As DataTable = clsDataStore.Access.FillStatement(sSql)
            If dt.Rows.Count > 0 Then
                ' Every row is checked for a null priority, as in the lead type chart.
                gp_LabelNullGroup(dt, "Priority", " - No-Priority - ")
            End If
            Me.ucPieChartLead.DataSource = dt
            dt = Nothing
            clsCondition = Nothing
        Catch exc As Exception
            MsgBox(exc.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Fill the Piechart: Stage.
    ''' </summary>
    Private Sub wp_Fill_Piechart_Stage()
        Dim dtFirst As Date
        Dim dtLast As Date
        Me.Cursor = Cursors.WaitCursor
        Dim clsCondition As New ClsConditionBuilder
        Try
            Me.lblPchartLead.Text = "Stage ..."
            ' The title is set in lower case here, while the label above keeps "Stage ...".
            ws_PieChartTitle_Lead = "stage"
            clsApp.DatePeriod.Current.Month(dtFirst, dtLast)
            ' Enquiries are grouped by stage through enqStage_usrcID.
            Dim sSql As String = " SELECT usrChild.usrcName AS [Stage]," & _
                                    "Count(Enquiry.enqID) AS [Count], 0.01 AS [%] " & _
                                "FROM Enquiry " & _
                                "LEFT JOIN usrChild ON Enquiry.enqStage_usrcID = usrChild.usrcID  " & _
                                "WHERE Enquiry.empID = " & ObjectForm.gl_EmpID & " "
            clsCondition.BaseQuery = sSql
            clsCondition.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtFirst, dtLast, True)
            sSql = clsCondition.GetQuery
            sSql += " GROUP BY usrChild.usrcName"
            Dim dt As DataTable = clsDataStore.Access.FillStatement(sSql)
            If dt.Rows.Count > 0 Then
                ' Every row is checked for a null stage, as in the lead type chart.
                gp_LabelNullGroup(dt, "Stage", " - No-Stage - ")
            End If
            Me.ucPieChartLead.DataSource = dt
            dt = Nothing
            clsCondition = Nothing
        Catch exc As Exception
            MsgBox(exc.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Fill the Piechart: Follow-Up Type.
    ''' </summary>
    Private Sub wp_Fill_Piechart_FUPType()
        Dim dtFirst As Date
        Dim dtLast As Date
        Me.Cursor = Cursors.WaitCursor
        Dim clsCondition As New ClsConditionBuilder
        Try
            ' This filler writes to the quotation label and binds the quotation pie chart, but no
            ' case in wp_Fill's quotation selector matches its text.
            Me.lblPchartQuotation.Text = "Follow-Up Type ..."
            ws_PieChartTitle_Quotation = "Follow-Up Type"
            clsApp.DatePeriod.Current.Month(dtFirst, dtLast)
            ' Counts follow-ups rather than enquiries; the Followup table is aliased as Fup, and
            ' the join uses fupType_usrcID.
            Dim sSql As String = " SELECT usrChild.usrcName AS [Follow-up Type]," & _
                                    "Count(Fup.fupID) AS [Count], 0.01 AS [%] " & _
                                "FROM Followup AS Fup " & _
                                "LEFT JOIN usrChild ON Fup.fupType_usrcID = usrChild.usrcID  " & _
                                "WHERE Fup.empID = " & ObjectForm.gl_EmpID & " "
            clsCondition.BaseQuery = sSql
            ' The date filter is on fupDate, the follow-up's own date, not an enquiry date.
            clsCondition.Add("fupDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtFirst, dtLast, True)
            sSql = clsCondition.GetQuery
            sSql += " GROUP BY usrChild.usrcName"
            Dim dt As DataTable = clsDataStore.Access.FillStatement(sSql)
            If dt.Rows.Count > 0 Then
                ' The column name passed here must match the [Follow-up Type] alias exactly,
                ' including its lower-case "up".
                gp_LabelNullGroup(dt, "Follow-up Type", " - No-Follow-up-Type - ")
            End If
            Me.ucPieChartQuotations.DataSource = dt
            dt = Nothing
            clsCondition = Nothing
        Catch exc As Exception
            MsgBox(exc.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Fill the Piechart: Closure
    ''' </summary>
    Private Sub wp_Fill_Piechart_Closure()
        Dim dtFirst As Date
        Dim dtLast As Date
        Me.Cursor = Cursors.WaitCursor
        Dim clsCondition As New ClsConditionBuilder
        Try
            Me.lblPchartClosure.Text = "Closure ..."
            ws_PieChartTitle_Closure = "Closure"
            clsApp.DatePeriod.Current.Month(dtFirst, dtLast)
            ' The condition sysChild.syscID > 0 is false for rows the LEFT JOIN left unmatched,
            ' because their syscID is null. Enquiries without a matching status are therefore
            ' dropped, not grouped as null.
            Dim sSql As String = "SELECT sysChild.syscName AS [Status]," & _
                                 "Count(Enquiry.enqID) AS [Count], 0.01 AS [%] " & _
                                 "FROM Enquiry " & _
                                 "LEFT JOIN sysChild ON Enquiry.enqStatus_syscID = sysChild.syscID  " & _
                                 "WHERE Enquiry.empID=" & ObjectForm.gl_EmpID & " AND sysChild.syscID > 0 "
            clsCondition.BaseQuery = sSql
            ' Closure charts filter on enqStatusDate, so an enquiry counts in the period when its
            ' status was set, not when it was created.
            clsCondition.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtFirst, dtLast, True)
            sSql = clsCondition.GetQuery
            sSql += " GROUP BY sysChild.syscName"
            Dim dt As DataTable = clsDataStore.Access.FillStatement(sSql)
            If dt.Rows.Count > 0 Then
                ' Rows with an unmatched status are already excluded by the WHERE clause, so this
                ' check only finds matched statuses whose name is null.
                gp_LabelNullGroup(dt, "Status", " - No-Status - ")
            End If
            Me.ucPcClosure.DataSource = dt
            dt = Nothing
            clsCondition = Nothing
        Catch exc As Exception
            MsgBox(exc.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Fill the Piechart: On-Closure -> Won
    ''' </summary>
    Private Sub wp_Fill_Piechart_Won()
        Dim dtFirst As Date
        Dim dtLast As Date
        Me.Cursor = Cursors.WaitCursor
        Dim clsCondition As New ClsConditionBuilder
        Try
            Me.lblPchartClosure.Text = "Won ..."
            ws_PieChartTitle_Closure = "Won"
            clsApp.DatePeriod.Current.Month(dtFirst, dtLast)
            ' Only enquiries with enqStatus_syscID equal to 1 are counted, and they are grouped by
            ' their reason through enqReason_usrcID. An unmatched reason id forms the null group.
            Dim sSql As String = "SELECT usrChild.usrcName AS [Won Reason]," & _
                                "Count(Enquiry.enqID) AS [Count], 0.01 AS [%] " & _
                                "FROM Enquiry " & _
                                "LEFT JOIN usrChild ON Enquiry.enqReason_usrcID= usrChild.usrcID  " & _
                                "WHERE Enquiry.enqStatus_syscID=" & 1 & " AND Enquiry.empID=" & ObjectForm.gl_EmpID & " "
            clsCondition.BaseQuery = sSql
            ' As in the closure chart, the range applies to enqStatusDate.
            clsCondition.Add("enqStatusDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, dtFirst, dtLast, True)
            sSql = clsCondition.GetQuery
            sSql += " GROUP BY usrChild.usrcName"
            Dim dt As DataTable = clsDataStore.Access.FillStatement(sSql)
            If dt.Rows.Count > 0 Then
                ' Every row is checked for the null reason group.
                gp_LabelNullGroup(dt, "Won Reason", " - No-Won-Reason - ")
            End If
            ' This replaces the Closure breakdown on the same chart, and the label now makes
            ' wp_Fill repeat the Won view.
            Me.ucPcClosure.DataSource = dt
            dt = Nothing
            clsCondition = Nothing
        Catch exc As Exception
            MsgBox(exc.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


#End Region


End Class
