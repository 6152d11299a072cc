' Event handlers and helpers for the customer form: they restore the search-close button colour,
' reload the team combo, show the contact count on the contacts tab, and keep a notes counter
' label in step with the remarks box. Each one shows any error in a message box instead of letting
' it propagate.
Imports System.Data.SqlClient

Imports System.Math

Imports Microsoft.Office.Interop

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports Infragistics.Win.UltraWinChart
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinDock
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win.Misc

Partial Public Class frmCustomer
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    Private Sub btnSearchClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearchClose.MouseLeave
        ' The wait cursor is set before the Try and reset after it, so it returns to the arrow
        ' even when an error has been shown.
        Me.Cursor = Cursors.WaitCursor
        Try
            btnSearchClose.ForeColor = Color.Black
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnRefreshTeam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshTeam.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            ' Any exception from reloading the team list is reported here rather than escaping the
            ' click.
            wp_Fill_Combo_Team()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_TotalCount()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' For example, a grid with 3 rows gives "Contacts (3)". Nothing here follows grid
            ' changes, so this must be called again after rows change.
            utcCustomer.Tabs("CustomerContact").Text = "Contacts (" & grdCustomerContact.RowCount & ")"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub lblNotesCount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblNotesCount.TextChanged
        Try
            ' Text set on the label from anywhere else is replaced with the remarks count.
            lblNotesCount.Text = txtRemarks.Text.Length & "/" & txtRemarks.MaxLength
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    Private Sub txtRemarks_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRemarks.TextChanged
        Try
            ' For example, 12 characters with a MaxLength of 500 shows "12/500".
            lblNotesCount.Text = txtRemarks.Text.Length & "/" & txtRemarks.MaxLength
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

End Class
