' Quick date-range menu handlers for the quotation form. Each handler passes two Date locals to a
' clsApp.DatePeriod call, ticks both date pickers and copies the returned dates into them. The
' tsmiQ handlers stop there. The second group also empties txtDateFilterName and then calls
' wp_ShowCustomDateFilter. tsmiQAll only unticks the pickers. Every handler shows the wait cursor,
' reports any exception in a critical message box titled QuotationTracker, and restores the arrow
' cursor afterwards.
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Windows.Forms
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Partial Public Class frmQuotation
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region "Enumeration"
    ''' <summary>
    ''' Each alias is assigned an existing member, so it shares that member's underlying value and
    ''' compares equal to it. For example, CallingMenuList.BOSS = CallingMenuList.Team is True.
    ''' Because several names share one value, ToString on a value may return any of its names, so
    ''' callers should compare values, not names.
    ''' </summary>
    Enum CallingMenuList
        ''' <summary>
        ''' Numbering starts at 1, so Organization is 2, Coordinator is 3 and Team is 4. An
        ''' unassigned variable of this enum holds 0, which matches no member.
        ''' </summary>
        My = 1
        Organization
        Coordinator
        Team
        ' Other names the pieces use for the same four scopes (rights modules 15/78/79/64 are My/Coordinator/Team/Org).
        MySelf = My
        MyQuotation = My
        SelfFollowUp = My
        Quotations = My
        Org = Organization
        QuotationTracker = Organization
        CreatedByMe = Organization
        SaleOrderGenerate = Organization
        AllQuotation = Coordinator
        History = Coordinator
        QuotationsGenerate = Coordinator
        TeamQuotation = Team
        TeamMemberQuotation = Team
        BOSS = Team
        SaleOrder = Team
    End Enum
#End Region

#Region "Quotation Date Filter"

#Region "Quarter"

    ''' <summary>
    ''' In the Q group, each handler follows one pattern: get the period, set Checked on both
    ''' pickers, then set both Values. No other form state changes. The Value assignments come after
    ''' the DatePeriod call inside the same Try, so a failed call leaves the pickers untouched.
    ''' </summary>
    Private Sub tsmiQCurrentMonth_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQCurrentMonth.Click
        ' The matching reset to Cursors.Arrow sits after End Try rather than in a Finally. The
        ' Catch handles every Exception, so the reset is still reached after an error.
        Me.Cursor = Cursors.WaitCursor
        Dim dStartDate As Date
        Dim dEndDate As Date

        Try
            ' The dates come back through the two arguments. A Date local starts as #1/1/0001#,
            ' which is below DateTimePicker.MinDate (1/1/1753). If either date were left at that
            ' default, the Value assignment below would throw ArgumentOutOfRangeException and land
            ' in the Catch.
            clsApp.DatePeriod.Current.Month(dStartDate, dEndDate)

            ' Checked is set to True here and to False in tsmiQAll_Click. In this file, that
            ' ticked state is the only thing separating a bounded range from the All choice.
            dtpFromDate.Checked = True
            dtpToDate.Checked = True

            ' The From value is assigned before the To value. Each picker is updated on its own,
            ' with no check that the start precedes the end.
            dtpFromDate.Value = dStartDate
            dtpToDate.Value = dEndDate

        Catch ex As Exception
            ' The exception text is shown as-is, and the pickers keep whatever they held before
            ' the failing step.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        ' Restored even after an error, because the Catch above swallows the exception.
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' This is the same range as tsmiCurYear_Click, but in the Q group, so the filter name is kept
    ''' and wp_ShowCustomDateFilter is not called.
    ''' </summary>
    Private Sub tsmiQCurrentYear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQCurrentYear.Click
        Me.Cursor = Cursors.WaitCursor
        Dim dStartDate As Date
        Dim dEndDate As Date

        Try
            clsApp.DatePeriod.Current.Year(dStartDate, dEndDate)

            dtpFromDate.Checked = True
            dtpToDate.Checked = True

            dtpFromDate.Value = dStartDate
            dtpToDate.Value = dEndDate

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' This is the same Next.Week call as tsmiNextWeek_Click, minus the name clearing and the
    ''' filter refresh.
    ''' </summary>
    Private Sub tsmiQNextWeek_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQNextWeek.Click
        Me.Cursor = Cursors.WaitCursor
        Dim dStartDate As Date
        Dim dEndDate As Date

        Try
            clsApp.DatePeriod.Next.Week(dStartDate, dEndDate)

            dtpFromDate.Checked = True
            dtpToDate.Checked = True

            dtpFromDate.Value = dStartDate
            dtpToDate.Value = dEndDate

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' This mirrors tsmiNextMonth_Click without the refresh step.
    ''' </summary>
    Private Sub tsmiQNextMonth_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQNextMonth.Click
        Me.Cursor = Cursors.WaitCursor
        Dim dStartDate As Date
        Dim dEndDate As Date

        Try
            clsApp.DatePeriod.Next.Month(dStartDate, dEndDate)

            dtpFromDate.Checked = True
            dtpToDate.Checked = True

            dtpFromDate.Value = dStartDate
            dtpToDate.Value = dEndDate

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' This mirrors tsmiNextYear_Click without the refresh step.
    ''' </summary>
    Private Sub tsmiQNextYear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQNextYear.Click
        Me.Cursor = Cursors.WaitCursor
        Dim dStartDate As Date
        Dim dEndDate As Date

        Try
            clsApp.DatePeriod.Next.Year(dStartDate, dEndDate)

            dtpFromDate.Checked = True
            dtpToDate.Checked = True

            dtpFromDate.Value = dStartDate
            dtpToDate.Value = dEndDate

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Financial-year ranges go through an instance of FinancialYear, while the week, month and
    ''' year ranges are called through DatePeriod.Current, Next and Previous without creating an
    ''' object.
    ''' </summary>
    Private Sub tsmiQFinancialYearPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQFinancialYearPrevious.Click
        Me.Cursor = Cursors.WaitCursor
        Dim dStartDate As Date
        Dim dEndDate As Date

        Try
            ' The instance lives only for this With block. Its Previous method fills the two
            ' locals, which stay in scope after End With.
            With New clsApp.DatePeriod.FinancialYear

                .Previous(dStartDate, dEndDate)

            End With

            dtpFromDate.Checked = True
            dtpToDate.Checked = True

            dtpFromDate.Value = dStartDate
            dtpToDate.Value = dEndDate

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' This is the current financial year through a throwaway instance, as in
    ''' tsmiFinanCurrent_Click but without clearing the name or refreshing the filter.
    ''' </summary>
    Private Sub tsmiQFinancialYearCurrent_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQFinancialYearCurrent.Click
        Me.Cursor = Cursors.WaitCursor
        Dim dStartDate As Date
        Dim dEndDate As Date

        Try
            With New clsApp.DatePeriod.FinancialYear

                .Current(dStartDate, dEndDate)

            End With

            dtpFromDate.Checked = True
            dtpToDate.Checked = True

            dtpFromDate.Value = dStartDate
            dtpToDate.Value = dEndDate


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Next financial year. The instance is created and discarded per click, so nothing is cached
    ''' between clicks.
    ''' </summary>
    Private Sub tsmiQFinancialYearNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQFinancialYearNext.Click
        Me.Cursor = Cursors.WaitCursor
        Dim dStartDate As Date
        Dim dEndDate As Date

        Try
            With New clsApp.DatePeriod.FinancialYear

                .Next(dStartDate, dEndDate)

            End With

            dtpFromDate.Checked = True
            dtpToDate.Checked = True

            dtpFromDate.Value = dStartDate
            dtpToDate.Value = dEndDate


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

#End Region

#Region "Weekly, Monthly, Year"

    ''' <summary>
    ''' This group extends the Q pattern with two trailing steps: clear txtDateFilterName, then call
    ''' wp_ShowCustomDateFilter. Both run only if the period call and both Value assignments
    ''' succeed. Any exception skips both, leaving the old name in the box.
    ''' </summary>
    Private Sub tsmiPreWeek_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiPreWeek.Click
        Me.Cursor = Cursors.WaitCursor
        Dim dStartDate As Date
        Dim dEndDate As Date

        Try
            clsApp.DatePeriod.Previous.Week(dStartDate, dEndDate)

            dtpFromDate.Checked = True
            dtpToDate.Checked = True

            dtpFromDate.Value = dStartDate
            dtpToDate.Value = dEndDate

            ' Emptied before wp_ShowCustomDateFilter runs, so that method sees a blank name
            ' alongside the new dates.
            txtDateFilterName.Text = ""

            ' Called last, after the pickers and the name box already hold their new state.
            wp_ShowCustomDateFilter()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Previous month. Apart from the DatePeriod call, this is identical to tsmiPreWeek_Click.
    ''' </summary>
    Private Sub tsmiPreMonth_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiPreMonth.Click
        Me.Cursor = Cursors.WaitCursor
        Dim dStartDate As Date
        Dim dEndDate As Date

        Try
            clsApp.DatePeriod.Previous.Month(dStartDate, dEndDate)

            dtpFromDate.Checked = True
            dtpToDate.Checked = True

            dtpFromDate.Value = dStartDate
            dtpToDate.Value = dEndDate

            txtDateFilterName.Text = ""

            wp_ShowCustomDateFilter()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Previous year through the shared Previous path.
    ''' </summary>
    Private Sub tsmiPreYear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiPreYear.Click
        Me.Cursor = Cursors.WaitCursor
        Dim dStartDate As Date
        Dim dEndDate As Date

        Try
            clsApp.DatePeriod.Previous.Year(dStartDate, dEndDate)

            dtpFromDate.Checked = True
            dtpToDate.Checked = True

            dtpFromDate.Value = dStartDate
            dtpToDate.Value = dEndDate

            txtDateFilterName.Text = ""

            wp_ShowCustomDateFilter()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Current.Today is the only single-day choice here. Both pickers are still set from the two
    ''' returned values rather than from one date.
    ''' </summary>
    Private Sub tsmiCurToday_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiCurToday.Click
        Me.Cursor = Cursors.WaitCursor
        Dim dStartDate As Date
        Dim dEndDate As Date

        Try
            clsApp.DatePeriod.Current.Today(dStartDate, dEndDate)

            dtpFromDate.Checked = True
            dtpToDate.Checked = True

            dtpFromDate.Value = dStartDate
            dtpToDate.Value = dEndDate

            txtDateFilterName.Text = ""

            wp_ShowCustomDateFilter()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Current week. The pickers are ticked before the values are written, just as in every other
    ''' range handler.
    ''' </summary>
    Private Sub tsmiCurWeek_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiCurWeek.Click
        Me.Cursor = Cursors.WaitCursor
        Dim dStartDate As Date
        Dim dEndDate As Date

        Try
            clsApp.DatePeriod.Current.Week(dStartDate, dEndDate)

            dtpFromDate.Checked = True
            dtpToDate.Checked = True

            dtpFromDate.Value = dStartDate
            dtpToDate.Value = dEndDate

            txtDateFilterName.Text = ""

            wp_ShowCustomDateFilter()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' This is the same period as tsmiQCurrentMonth_Click, but it also clears the name and
    ''' refreshes the custom filter display.
    ''' </summary>
    Private Sub tsmiCurMonth_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiCurMonth.Click
        Me.Cursor = Cursors.WaitCursor
        Dim dStartDate As Date
        Dim dEndDate As Date

        Try
            clsApp.DatePeriod.Current.Month(dStartDate, dEndDate)

            dtpFromDate.Checked = True
            dtpToDate.Checked = True

            dtpFromDate.Value = dStartDate
            dtpToDate.Value = dEndDate

            txtDateFilterName.Text = ""

            wp_ShowCustomDateFilter()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' This is the same period as tsmiQCurrentYear_Click, plus the name clearing and the refresh.
    ''' </summary>
    Private Sub tsmiCurYear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiCurYear.Click
        Me.Cursor = Cursors.WaitCursor
        Dim dStartDate As Date
        Dim dEndDate As Date

        Try
            clsApp.DatePeriod.Current.Year(dStartDate, dEndDate)

            dtpFromDate.Checked = True
            dtpToDate.Checked = True

            dtpFromDate.Value = dStartDate
            dtpToDate.Value = dEndDate

            txtDateFilterName.Text = ""

            wp_ShowCustomDateFilter()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Next week. An error in Next.Week leaves the pickers, the name and the filter display
    ''' unchanged.
    ''' </summary>
    Private Sub tsmiNextWeek_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiNextWeek.Click
        Me.Cursor = Cursors.WaitCursor
        Dim dStartDate As Date
        Dim dEndDate As Date

        Try
            clsApp.DatePeriod.Next.Week(dStartDate, dEndDate)

            dtpFromDate.Checked = True
            dtpToDate.Checked = True

            dtpFromDate.Value = dStartDate
            dtpToDate.Value = dEndDate

            txtDateFilterName.Text = ""

            wp_ShowCustomDateFilter()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Next month through the shared Next path, followed by the name clearing and the refresh.
    ''' </summary>
    Private Sub tsmiNextMonth_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiNextMonth.Click
        Me.Cursor = Cursors.WaitCursor
        Dim dStartDate As Date
        Dim dEndDate As Date

        Try
            clsApp.DatePeriod.Next.Month(dStartDate, dEndDate)

            dtpFromDate.Checked = True
            dtpToDate.Checked = True

            dtpFromDate.Value = dStartDate
            dtpToDate.Value = dEndDate

            txtDateFilterName.Text = ""

            wp_ShowCustomDateFilter()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Next year. The refresh runs only after both Value assignments succeed.
    ''' </summary>
    Private Sub tsmiNextYear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiNextYear.Click
        Me.Cursor = Cursors.WaitCursor
        Dim dStartDate As Date
        Dim dEndDate As Date

        Try
            clsApp.DatePeriod.Next.Year(dStartDate, dEndDate)

            dtpFromDate.Checked = True
            dtpToDate.Checked = True

            dtpFromDate.Value = dStartDate
            dtpToDate.Value = dEndDate

            txtDateFilterName.Text = ""

            wp_ShowCustomDateFilter()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' This is the financial-year variant of the second group: the same instance-based call as
    ''' tsmiQFinancialYearPrevious_Click, followed by the name clearing and the refresh.
    ''' </summary>
    Private Sub tsmiFinanPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiFinanPrevious.Click
        Me.Cursor = Cursors.WaitCursor
        Dim dStartDate As Date
        Dim dEndDate As Date

        Try
            ' A new FinancialYear is built on each click. Previous writes into the two locals,
            ' which are then used after End With.
            With New clsApp.DatePeriod.FinancialYear

                .Previous(dStartDate, dEndDate)

            End With

            dtpFromDate.Checked = True
            dtpToDate.Checked = True

            dtpFromDate.Value = dStartDate
            dtpToDate.Value = dEndDate

            txtDateFilterName.Text = ""

            wp_ShowCustomDateFilter()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Current financial year with the refresh steps, mirroring tsmiQFinancialYearCurrent_Click.
    ''' </summary>
    Private Sub tsmiFinanCurrent_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiFinanCurrent.Click
        Me.Cursor = Cursors.WaitCursor
        Dim dStartDate As Date
        Dim dEndDate As Date

        Try
            With New clsApp.DatePeriod.FinancialYear

                .Current(dStartDate, dEndDate)

            End With

            dtpFromDate.Checked = True
            dtpToDate.Checked = True

            dtpFromDate.Value = dStartDate
            dtpToDate.Value = dEndDate

            txtDateFilterName.Text = ""

            wp_ShowCustomDateFilter()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Next financial year with the refresh steps. The instance is discarded when the With block
    ''' ends.
    ''' </summary>
    Private Sub tsmiFinanNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiFinanNext.Click
        Me.Cursor = Cursors.WaitCursor
        Dim dStartDate As Date
        Dim dEndDate As Date

        Try
            With New clsApp.DatePeriod.FinancialYear

                .Next(dStartDate, dEndDate)

            End With

            dtpFromDate.Checked = True
            dtpToDate.Checked = True

            dtpFromDate.Value = dStartDate
            dtpToDate.Value = dEndDate

            txtDateFilterName.Text = ""

            wp_ShowCustomDateFilter()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "All"

    ''' <summary>
    ''' Unlike every other handler, this one requests no period and writes no Value, so the pickers
    ''' keep their last dates and are only unticked. It also leaves txtDateFilterName alone and does
    ''' not call wp_ShowCustomDateFilter.
    ''' </summary>
    Private Sub tsmiQAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiQAll.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            ' Unticking both pickers is the whole action. Ticking them again later brings back the
            ' dates they still hold.
            dtpFromDate.Checked = False
            dtpToDate.Checked = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        ' Restores the arrow cursor; the Catch above is only reached if setting Checked throws.
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#End Region

End Class
