' Quick-pick menu handlers that fill the enquiry history form's From and To date pickers with a
' preset period. Each period handler shows a wait cursor and has a clsApp.DatePeriod routine write
' a start and an end date into two local Date variables. It then ticks both pickers' check boxes
' and copies the two dates into them. Any exception is shown in a critical message box, and the
' cursor is reset once the Try block ends. The All handler clears the range by unticking both
' pickers instead of setting dates.
Partial Public Class frmEnquiryHistory
    Inherits System.Windows.Forms.Form

#Region "Periods"

    ''' <summary>
    ''' Fills the pickers with the current week's range. Every period handler below follows the same
    ''' steps and differs only in which DatePeriod routine supplies the two dates.
    ''' </summary>
    Private Sub tsmiQCurrentWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiQCurrentWeek.Click

        Me.Cursor = Cursors.WaitCursor

        Dim ldtFDate As Date
        Dim ldtTDate As Date

        Try

            ' The start date lands in ldtFDate and the end date in ldtTDate. They are used only
            ' after this call returns without throwing.
            clsApp.DatePeriod.Current.Week(ldtFDate, ldtTDate)

            ' Ticking both boxes marks each bound as in use, so the range counts as set even if
            ' the pickers were cleared earlier by the All handler.
            dtpFromDate.Checked = True
            dtpToDate.Checked = True

            ' DateTimePicker.Value throws ArgumentOutOfRangeException for a date outside the
            ' picker's MinDate to MaxDate range. If only the To date fails, the From picker
            ' already holds its new value when the Catch runs.
            dtpFromDate.Value = ldtFDate
            dtpToDate.Value = ldtTDate


        Catch ex As Exception

            ' Every exception is caught here, so a failed period leaves the form open and shows
            ' only the message.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

        ' This line is reached on both success and failure because the Catch swallows the
        ' exception, so the wait cursor never stays on.
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub tsmiQCurrentMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiQCurrentMonth.Click

        Me.Cursor = Cursors.WaitCursor

        Dim ldtFDate As Date
        Dim ldtTDate As Date

        Try

            ' Month and Year are reached through DatePeriod.Current, the same path the week
            ' handler uses.
            clsApp.DatePeriod.Current.Month(ldtFDate, ldtTDate)

            dtpFromDate.Checked = True
            dtpToDate.Checked = True

            dtpFromDate.Value = ldtFDate
            dtpToDate.Value = ldtTDate


        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub tsmiQCurrentYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiQCurrentYear.Click

        Me.Cursor = Cursors.WaitCursor

        Dim ldtFDate As Date
        Dim ldtTDate As Date

        Try

            clsApp.DatePeriod.Current.Year(ldtFDate, ldtTDate)

            dtpFromDate.Checked = True
            dtpToDate.Checked = True

            dtpFromDate.Value = ldtFDate
            dtpToDate.Value = ldtTDate


        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub tsmiQNextWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiQNextWeek.Click

        Me.Cursor = Cursors.WaitCursor

        Dim ldtFDate As Date
        Dim ldtTDate As Date

        Try

            ' The Next handlers read from DatePeriod.Next rather than DatePeriod.Current.
            ' Otherwise they match the Current handlers step for step.
            clsApp.DatePeriod.Next.Week(ldtFDate, ldtTDate)

            dtpFromDate.Checked = True
            dtpToDate.Checked = True

            dtpFromDate.Value = ldtFDate
            dtpToDate.Value = ldtTDate


        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub tsmiQNextMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiQNextMonth.Click

        Me.Cursor = Cursors.WaitCursor

        Dim ldtFDate As Date
        Dim ldtTDate As Date

        Try

            clsApp.DatePeriod.Next.Month(ldtFDate, ldtTDate)

            dtpFromDate.Checked = True
            dtpToDate.Checked = True

            dtpFromDate.Value = ldtFDate
            dtpToDate.Value = ldtTDate


        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub tsmiQNextYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiQNextYear.Click

        Me.Cursor = Cursors.WaitCursor

        Dim ldtFDate As Date
        Dim ldtTDate As Date

        Try

            clsApp.DatePeriod.Next.Year(ldtFDate, ldtTDate)

            dtpFromDate.Checked = True
            dtpToDate.Checked = True

            dtpFromDate.Value = ldtFDate
            dtpToDate.Value = ldtTDate


        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub tsmiQFinancialYearPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiQFinancialYearPrevious.Click

        Me.Cursor = Cursors.WaitCursor

        Dim ldtFDate As Date
        Dim ldtTDate As Date

        Try

            ' Financial-year periods come from a fresh FinancialYear instance created with New.
            ' The Week, Month and Year periods are reached through the Current and Next members
            ' without an instance.
            With New clsApp.DatePeriod.FinancialYear

                ' Previous writes the earlier financial year's bounds into the two locals.
                .Previous(ldtFDate, ldtTDate)

            End With

            dtpFromDate.Checked = True
            dtpToDate.Checked = True

            dtpFromDate.Value = ldtFDate
            dtpToDate.Value = ldtTDate


        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsmiQFinancialYearCurrent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiQFinancialYearCurrent.Click

        Me.Cursor = Cursors.WaitCursor

        Dim ldtFDate As Date
        Dim ldtTDate As Date

        Try

            With New clsApp.DatePeriod.FinancialYear

                ' Current writes the financial year's bounds into the two locals.
                .Current(ldtFDate, ldtTDate)

            End With

            dtpFromDate.Checked = True
            dtpToDate.Checked = True

            dtpFromDate.Value = ldtFDate
            dtpToDate.Value = ldtTDate


        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub tsmiQFinancialYearNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiQFinancialYearNext.Click
        Me.Cursor = Cursors.WaitCursor

        Dim ldtFDate As Date
        Dim ldtTDate As Date

        Try

            With New clsApp.DatePeriod.FinancialYear

                ' Next writes the following financial year's bounds into the two locals.
                .Next(ldtFDate, ldtTDate)

            End With

            dtpFromDate.Checked = True
            dtpToDate.Checked = True

            dtpFromDate.Value = ldtFDate
            dtpToDate.Value = ldtTDate


        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Clears any date limit by unticking both pickers and leaves their Value untouched. A later
    ''' quick-pick re-ticks both pickers before setting dates.
    ''' </summary>
    Private Sub tsmiQAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiQAll.Click

        Me.Cursor = Cursors.WaitCursor

        Dim ldtFDate As Date
        Dim ldtTDate As Date

        Try

            dtpFromDate.Checked = False
            dtpToDate.Checked = False

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

#End Region

    Private Sub txtEnquiryNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEnquiryNo.TextChanged

    End Sub

End Class
