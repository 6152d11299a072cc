' Fills the dashboard's charts and supplies the transaction-interface members this form must
' implement. wp_Fill runs four chart fills in a fixed order inside one Try block. The two private
' pie routines bind ucPieChartProducts to current-month enquiry counts for the logged-in employee,
' grouped either by lead type or by region. Both routines write the same caption label and
' ws_PieChartTitle_Lead, so whichever ran last sets the chart, caption and title together.
' wp_CheckViewRights turns a module-rights check into the Excel-export flag.
#Region "Imports"
Imports Microsoft.Office.Interop
Imports System.Reflection
Imports System.Drawing.Color
Imports System.Drawing.Font
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.UltraChart.Core.Layers
Imports Infragistics.UltraChart.Resources.Appearance
Imports Infragistics.UltraChart.Shared.Events
Imports Infragistics.UltraChart.Resources
Imports Infragistics.UltraChart.Shared.Settings
#End Region

Partial Public Class frmDash_My_Pro
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Declaration(Controls)"
    ''' <summary>
    ''' Both private pie routines rebind this chart, so it shows the data of whichever routine ran
    ''' last.
    ''' </summary>
    Private WithEvents ucPieChartProducts As Infragistics.Win.UltraWinChart.UltraChart
    Private WithEvents ucPieChartQuotationType As Infragistics.Win.UltraWinChart.UltraChart
    Private WithEvents chtOverview As Infragistics.Win.UltraWinChart.UltraChart
    Private WithEvents ucPcClosure As Infragistics.Win.UltraWinChart.UltraChart
#End Region

#Region "Type Constant(User Defined)"

#End Region

#Region "Enum(User Defined)"

#End Region

#Region "Declaration(Variables)"

#End Region

#Region "Declaration(Class Object)"

#End Region

#Region "Declaration(Functions)"
    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

    End Function
    Public Sub wp_Add() Implements ITransaction.wp_Add
        'Not Implimented

    End Sub
    Public Sub wp_Clear() Implements ITransaction.wp_Clear
        'Not Implimented
    End Sub

    Public Sub wp_Delete() Implements ITransaction.wp_Delete
        'Not Implimented
    End Sub
    Public Sub wp_Edit() Implements ITransaction.wp_Edit
        'Not Implimented
    End Sub

#End Region

#Region "Declaration(Events)"

#End Region

#Region "Procedure(Private)"
    'Get view rights of the module
    Private Sub wp_CheckViewRights()

        Try
            Dim wl_CanView As Boolean = False
            ' wl_CanView starts False, so if the check never sets it, export to Excel stays
            ' disallowed.
            modLogin.wf_CheckModuleRights(42, wl_CanView)
            wb_CanExportToExcel = wl_CanView

        Catch ex As Exception
            ' If the check throws, wb_CanExportToExcel keeps its earlier value and only a message
            ' is shown.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub
    'call for fill charts
    Public Sub wp_Fill() Implements ITransaction.wp_Fill
        Try

            ' All four fills share one Try, so an exception in an earlier fill skips the later
            ' ones and only one message appears.
            Call wp_Fill_Quotation()
            Call wp_Fill_piechart_QuotationType()
            Call wp_Fill_piechart_QuotProducts()
            Call wp_Fill_OverviewChart()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub wp_Fill_Piechart_LeadType()
        ' The arrow cursor is restored after the Try block rather than inside it, so it comes back
        ' even when the Catch shows an error.
        Me.Cursor = Cursors.WaitCursor
        Dim wl_FromDate As Date
        Dim wl_ToDate As Date
        Dim wlstr As String
        Dim wlDTProducts As DataTable
        Dim wlClscond As New ClsConditionBuilder

        Try

            lblPchartProducts.Text = "Lead Type"
            ws_PieChartTitle_Lead = "Lead Type"
            ' This period supplies the from and to dates used in the enqDate filter below.
            clsApp.DatePeriod.Current.Month(wl_FromDate, wl_ToDate)

            ' The LEFT JOIN keeps enquiries that have no type, and they group under a NULL name.
            ' The constant 0.01 fills the % column of every row. For example, three enquiries of
            ' type A and two with no type give (A, 3, 0.01) and (NULL, 2, 0.01).
            wlstr = " SELECT usrChild.usrcName AS [Lead Type]," & _
                            "Count(Enquiry.enqID) AS [Count], 0.01 AS [%]" & _
                        " FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqType_usrcID = usrChild.usrcID " & _
                    " WHERE Enquiry.empID = " & ObjectForm.gl_EmpID & " "

            wlClscond.BaseQuery = wlstr
            ' The base query already has its WHERE clause, so the builder adds the date range as a
            ' further condition.
            wlClscond.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, wl_FromDate, wl_ToDate, True)

            wlstr = wlClscond.GetQuery
            ' GROUP BY is appended only after GetQuery, so the date condition comes before it in
            ' the SQL.
            wlstr += " GROUP BY usrChild.usrcName"

            wlDTProducts = clsDataStore.Access.FillStatement(wlstr)

            ' An empty result skips the relabelling, and the chart is still bound to the empty
            ' table.
            If wlDTProducts.Rows.Count > 0 Then
                ' Every row is checked. If its name is NULL, it gets a readable label for
                ' the chart legend.
                gp_LabelNullGroup(wlDTProducts, "Lead Type", " - No-Lead-Type - ")
            End If
            ucPieChartProducts.DataSource = wlDTProducts
            ' Only the local references are cleared here. The chart keeps the table as its data
            ' source.
            wlDTProducts = Nothing
            wlClscond = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Works the same way as the lead-type routine but joins on enqRegion_usrcID, and it overwrites
    ''' the same caption and pie title.
    ''' </summary>
    Private Sub wp_Fill_Piechart_Region()
        Me.Cursor = Cursors.WaitCursor
        Dim wl_FromDate As Date
        Dim wl_ToDate As Date
        Dim wlstr As String
        Dim wlDTProducts As DataTable
        Dim wlClscond As New ClsConditionBuilder
        Try
            lblPchartProducts.Text = "Region"
            ws_PieChartTitle_Lead = "Region"
            clsApp.DatePeriod.Current.Month(wl_FromDate, wl_ToDate)

            wlstr = " SELECT usrChild.usrcName AS [Region]," & _
                           "Count(Enquiry.enqID) AS [Count], 0.01 AS [%]" & _
                        " FROM Enquiry LEFT JOIN usrChild ON Enquiry.enqRegion_usrcID = usrChild.usrcID " & _
                    " WHERE Enquiry.empID = " & ObjectForm.gl_EmpID & " "

            wlClscond.BaseQuery = wlstr
            wlClscond.Add("enqDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, wl_FromDate, wl_ToDate, True)

            wlstr = wlClscond.GetQuery
            wlstr += " GROUP BY usrChild.usrcName"

            wlDTProducts = clsDataStore.Access.FillStatement(wlstr)
            ' Any row gets a readable label when its region name is NULL.
            If wlDTProducts.Rows.Count > 0 Then
                gp_LabelNullGroup(wlDTProducts, "Region", " - No-Region - ")
            End If
            ucPieChartProducts.DataSource = wlDTProducts
            wlDTProducts = Nothing
            wlClscond = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

End Class
