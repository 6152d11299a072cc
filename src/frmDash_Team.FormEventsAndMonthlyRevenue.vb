' Team dashboard form logic: the exit button, resize and closing handlers, an export-rights check,
' styling for the top-performer grid, and the monthly revenue chart. Every handler catches its own
' exceptions and shows them in a critical message box titled QuotationTracker, so a failure never
' leaves the form unhandled. wp_CheckViewRights stores its result in the form-level
' wb_CanExportToExcel flag. The revenue chart is filtered by the form-level wl_Title_TeamID and
' fills thirteen monthly buckets from a grouped query on QuotationHeader. Closing clears
' ObjectForm.go_frmDash_Team so that shared reference no longer points at this form.
Partial Public Class frmDash_Team
    Inherits System.Windows.Forms.Form


#Region "  Buttons  "

    ''' <summary>
    ''' Shows the wait cursor only while wp_Close runs; closing raises FormClosing, which clears the
    ''' shared form reference.
    ''' </summary>
    Private Sub btnDashExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDashExit.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Close errors are caught here, so the caller's own Catch only sees exceptions raised outside
    ''' Me.Close.
    ''' </summary>
    Private Sub wp_Close()
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region

#Region "   Form Resize/ Close Hndlrs"
    ''' <summary>
    ''' The title is reapplied on every client-size change, including minimize and maximize, through
    ''' BasCommon.gp_SetFormTitle.
    ''' </summary>
    Private Sub frmDash_Team_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ClientSizeChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            BasCommon.gp_SetFormTitle(Me, "Team Dashboard")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub frmDash_Team_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            ' Clearing the reference in ObjectForm keeps it from pointing at a disposed form after
            ' this one closes.
            ObjectForm.go_frmDash_Team = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region


    Private Sub wp_CheckViewRights()
        Try
            Dim lb_CheckExport As Boolean = Nothing
            ' The Boolean is passed to wf_CheckModuleRights with module number 62, and whatever
            ' value comes back is copied into wb_CanExportToExcel.
            modLogin.wf_CheckModuleRights(62, lb_CheckExport)
            wb_CanExportToExcel = lb_CheckExport
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#Region "   Format grid "

    ''' <summary>
    ''' Only appearance is set here, so it can run before or after the grid is bound; at the end it
    ''' resets the cursor to Arrow whether or not a wait cursor was set.
    ''' </summary>
    Private Sub wp_FormatGrid()
        Try


            With Me.grdTopPerformer
                .DisplayLayout.Override.DefaultRowHeight = 30

                ' Clicking selects the whole row, but with both selection types set to None
                ' nothing is left highlighted.
                .DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
                .DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.None
                .DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None

                .DisplayLayout.GroupByBox.Hidden = True
                ' Row, active, hot-track, header and border colours all use the same near-white,
                ' so active or hovered rows look the same as the others.
                .DisplayLayout.Appearance.BackColor = Color.FromArgb(251, 251, 250)
                .DisplayLayout.Appearance.ForeColor = Color.Black
                .DisplayLayout.Override.RowAppearance.BackColor = Color.FromArgb(251, 251, 250)
                .DisplayLayout.Override.ActiveRowAppearance.BackColor = Color.FromArgb(251, 251, 250)
                .DisplayLayout.CellHottrackInvalidationStyle = Infragistics.Win.UltraWinGrid.CellHottrackInvalidationStyle.Never
                .DisplayLayout.Bands(0).GroupHeadersVisible = False

                .DisplayLayout.Override.ActiveCellAppearance.BackColor = Color.FromArgb(251, 251, 250)
                .DisplayLayout.Override.ActiveCellAppearance.ForeColor = Color.Black

                .DisplayLayout.Override.CellAppearance.BorderColor = Color.FromArgb(251, 251, 250)
                .DisplayLayout.Override.RowAppearance.BorderColor = Color.FromArgb(251, 251, 250)
                .DisplayLayout.Override.CellAppearance.TextTrimming = Infragistics.Win.TextTrimming.Character

                .DisplayLayout.Override.CellAppearance.BorderColor = Color.FromArgb(251, 251, 250)
                .DisplayLayout.Override.FixedRowAppearance.BorderColor = Color.FromArgb(251, 251, 250)
                .DisplayLayout.Override.FixedCellAppearance.BorderColor = Color.FromArgb(251, 251, 250)
                .DisplayLayout.Override.FixedRowCellAppearance.BorderColor = Color.FromArgb(251, 251, 250)

                .DisplayLayout.Bands(0).Override.HeaderAppearance.BackColor = Color.FromArgb(251, 251, 250)
                .DisplayLayout.Bands(0).Override.HeaderAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
                .DisplayLayout.Bands(0).Override.HeaderAppearance.ForeColor = Color.FromArgb(64, 64, 64)
                .DisplayLayout.Bands(0).Override.HeaderAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .DisplayLayout.Bands(0).Override.HeaderAppearance.FontData.SizeInPoints = 10
                .DisplayLayout.Bands(0).Override.HeaderAppearance.BorderColor = Color.FromArgb(251, 251, 250)

                .DisplayLayout.Bands(0).Override.HotTrackCellAppearance.BackColor = Color.FromArgb(251, 251, 250)
                .DisplayLayout.Bands(0).Override.HotTrackRowCellAppearance.BackColor = Color.FromArgb(251, 251, 250)

            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "     Fill "

    ''' <summary>
    ''' Builds thirteen zero-amount month slots, fills them from one grouped query, then binds only
    ''' the MonthYear label and Amount columns to chtRevenue.
    ''' </summary>
    Private Sub wp_Fill_RevenueChart_Monthly()
        Me.Cursor = Cursors.WaitCursor
        Try
            lblRevenueChart.Text = "Monthly ..."

            Me.chtRevenue.Axis.Y.RangeType = Infragistics.UltraChart.Shared.Styles.AxisRangeType.Automatic

            Me.chtRevenue.Axis.Y.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
            Me.chtRevenue.Axis.X.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto

            Dim lo_ConBuilder As New ClsConditionBuilder
            Dim lo_DataTable_RevenueMonthly As New DataTable
            Dim lo_DataTable_Dummy As New DataTable

            lo_DataTable_Dummy.Columns.Add("Month", GetType(System.String))
            lo_DataTable_Dummy.Columns.Add("Year", GetType(System.String))
            lo_DataTable_Dummy.Columns.Add("MonthYear", GetType(System.String))
            lo_DataTable_Dummy.Columns.Add("Amount", GetType(System.Double))

            ' Starts twelve months back. For example, if the current month is March, the range
            ' runs from March of last year through March of this year.
            Dim ldtDate_PresentYear As Date = Today.AddMonths(-12)
            Dim liInt_PresentMonth As Integer = ldtDate_PresentYear.Month
            Dim liInt_PresentYear As Integer = ldtDate_PresentYear.Year
            Dim lNum_PresentDay As Long = ldtDate_PresentYear.Date.Day

            ' The date is rebuilt from the year and month with the day fixed at 01, so the query
            ' range starts on the first day of that month.
            ldtDate_PresentYear = (CType(liInt_PresentYear, String) & "/" & CType(liInt_PresentMonth, String) & "/" & "01")
            Dim ldtDate_PresentDay As Date = Today


            Dim ldtDate_MonthPtr As Date = ldtDate_PresentYear
            Dim liInt_MonthCnt As Integer

            ' Going from 0 to 12 gives thirteen rows. The first and last rows share a month name
            ' and differ only by year, so matching must compare both.
            For liInt_MonthCnt = 0 To 12
                If liInt_MonthCnt > 0 Then
                    ldtDate_MonthPtr = ldtDate_MonthPtr.AddMonths(1)
                End If
                Dim liInt_Month As Integer = ldtDate_MonthPtr.Month
                Dim dr_Row As DataRow
                dr_Row = lo_DataTable_Dummy.NewRow
                dr_Row("Month") = MonthName(liInt_Month, False).Substring(0, 3)
                dr_Row("Year") = ldtDate_MonthPtr.Year
                ' The label is the three-letter month name plus the year's last two digits, so the
                ' first and last slots stay separate on the chart axis.
                dr_Row("MonthYear") = MonthName(liInt_Month, False).Substring(0, 3) & " " & CType(ldtDate_MonthPtr.Year, String).Substring(2, 2)
                dr_Row("Amount") = 0
                lo_DataTable_Dummy.Rows.Add(dr_Row)
                dr_Row = Nothing
            Next

            Dim ls_SqlStmt As String = " SELECT " & ClsFieldParser.FormatDateField("qhDate", ClsFieldParser.dateformat.MMM, "") & " as Month," & _
             "Year(qhDate) as Year,Sum(qhNetAmount) AS [Amount] FROM QuotationHeader"


            lo_ConBuilder.BaseQuery = ls_SqlStmt
            ' The team filter uses the form-level wl_Title_TeamID; the date filter spans from the
            ' first day of the start month up to today.
            lo_ConBuilder.Add("tID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_Title_TeamID, Nothing, True)
            lo_ConBuilder.Add("qhDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, ldtDate_PresentYear, ldtDate_PresentDay, True)
            ' The query groups by both the formatted month and the year, so the same month name in
            ' two years gives separate sums.
            ls_SqlStmt = lo_ConBuilder.GetQuery + " GROUP BY " & ClsFieldParser.FormatDateField("qhDate", ClsFieldParser.dateformat.MMM, "") & ",Year(qhDate)"
            lo_DataTable_RevenueMonthly = clsDataStore.Access.FillStatement(ls_SqlStmt)

            ' Each result row is matched by month text and year. Months with no quotations keep
            ' their zero amount, so the chart always shows thirteen points.
            For Each dr_Row1 As DataRow In lo_DataTable_RevenueMonthly.Rows
                For Each dr_Row2 As DataRow In lo_DataTable_Dummy.Rows
                    ' This match depends on the MMM format from FormatDateField producing the same
                    ' three-letter text as MonthName(...).Substring(0, 3).
                    If (dr_Row2("Month") = dr_Row1("Month")) And (dr_Row2("Year") = dr_Row1("Year")) Then
                        dr_Row2("Amount") = dr_Row1("Amount")
                    End If
                Next
            Next

            ' After matching, Month and Year are no longer needed; removing them leaves MonthYear
            ' as the label column and Amount as the value column.
            lo_DataTable_Dummy.Columns.Remove("Month")
            lo_DataTable_Dummy.Columns.Remove("Year")

            chtRevenue.DataSource = lo_DataTable_Dummy
            chtRevenue.DataBind()

            ' If all thirteen amounts add up to zero, the data source is cleared after binding, so
            ' an empty team shows no chart instead of a flat zero line.
            Dim ll_Count As Long = CType(lo_DataTable_Dummy.Compute("SUM(Amount)", ""), Long)
            If ll_Count = 0 Then
                Me.chtRevenue.DataSource = Nothing
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region
   
End Class
