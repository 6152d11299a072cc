' Hides report-specific columns in the reports grid, with one method for the Professional edition
' and one for the Premium edition. Each method reads the selected tree node's Tag as a numeric
' report ID and resets band 0 of ultragrdReports for the IDs it recognises. It then hides a fixed
' set of named columns for those IDs that have a case of their own. The two methods follow the
' same flow and share only the form's grid and tree controls. The Premium method also handles
' report IDs 1204 and 1205, which the Professional method ignores.
#Region "Imports"
Imports System
Imports System.IO.Path
Imports System.Drawing
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports ZipHelper
Imports Microsoft.Office.Interop
Imports CrystalDecisions
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports QuotationTracker.Backup
Imports QuotationTracker.clsGlobalFunctionsDataAccess
Imports QuotationTracker.clsGlobalFunctions
Imports VB = Microsoft.VisualBasic
#End Region

Partial Public Class frmReports
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

#Region "Professional Version - Do not show columns "
    ''' <summary>
    ''' Applies the Professional column rules to whatever is currently in band 0 of the grid. The
    ''' work is done in two passes: a reset pass and then a hide pass. Any exception in either pass
    ''' is caught and shown, so the caller always gets control back with the cursor restored.
    ''' </summary>
    Private Sub wp_HideGridColumn_Professional()
        ' The wait cursor is set outside the Try, and the arrow is restored after End Try. Because
        ' the Catch does not rethrow, the restore line runs on both success and failure.
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ObjValue As Long
            ' Tag is an Object and is converted implicitly to Long. If no node is selected, or the
            ' Tag is not numeric, the resulting exception goes to the Catch below and nothing in
            ' the grid changes.
            ObjValue = tvReports.SelectedNode.Tag
            Select Case ObjValue
                ' Resetting band 0 clears hidden flags left by the previously shown report.
                ' Without it, hiding columns for report 1101 and then switching to 1002 would
                ' leave Attended By, Lead Type, Tentative Closure and Team hidden. IDs in this
                ' list with no case below (1002, 1004, 1005, 1008, 100701, 100702, 1601, 1701) are
                ' only reset, so every column shows. IDs not in this list keep the band layout
                ' exactly as it was.
                Case Is = 1001, 1002, 1003, 1004, 1005, 1008, 100701, 100702, 1101, 1102, 1103, 1104, 1201, 1202, 1301, 1302, 1303, 1304, 1501, 1502, 150301, 150302, 1601, 1701
                    ultragrdReports.DisplayLayout.Bands(0).Reset()
            End Select
            ' The hide pass is a separate Select so that it always runs after the reset has
            ' finished. Each Case then hides columns on a clean band. Columns are looked up by
            ' key, so a key absent from the bound data stops the current case at that line and
            ' jumps to the Catch.
            Select Case ObjValue
                Case Is = 1001
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Monthly Target").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Designation").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Coordinator").Hidden = True
                Case Is = 1003
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Unit").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("HSN Code").Hidden = True
                Case Is = 1101
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Attended By").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Tentative Closure").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True
                ' Report 1102 hides six columns: Closure, Notes, Lead Type, Tentative Closure,
                ' Attended By and Team. This is a superset of the four hidden for 1101.
                Case Is = 1102
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Closure").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Notes").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Tentative Closure").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Attended By").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True
                Case Is = 1103
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Type").Hidden = True
                ' Report 1104 hides nine columns covering closure, follow-up scheduling, reminders
                ' and assignment. Whatever remains visible is the rest of the band's columns.
                Case Is = 1104
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Tentative Closure").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Closure").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Next Followup Date").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Next Followup Time").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Next Followup Notes").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Remind On").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Assigned To").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Attended By").Hidden = True
                Case Is = 1201
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Type").Hidden = True
                Case Is = 1202
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Tentative Closure").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True
                ' Reports 1301 and 1303 hide only Team. Report 1302 hides Team and Unit. Report
                ' 1304 is the one case in this range that keeps Team visible and hides Customer
                ' instead.
                Case Is = 1301
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True
                Case Is = 1302
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Unit").Hidden = True
                Case Is = 1303
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True
                Case Is = 1304
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Customer").Hidden = True
                ' Report 1501 hides nine columns: Incentive, Team, Lead Type and the six
                ' payment-detail columns from Payment Date to Payment Notes.
                Case Is = 1501
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Incentive").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Payment Date").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Payment Mode").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Bank Name").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Cheque Number").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Amount Paid").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Payment Notes").Hidden = True
                Case Is = 1502
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Type").Hidden = True
                ' The two sub-reports under 1503 differ. 150301 hides Incentive and Closure in
                ' addition to Team and Lead Type, while 150302 hides only Team and Lead Type.
                Case Is = 150301
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Incentive").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Closure").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Type").Hidden = True
                Case Is = 150302
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Type").Hidden = True
            End Select
        Catch ex As Exception
            ' A failure partway through a case leaves the columns hidden before the failing line
            ' hidden and the rest visible. The message box shows the exception text, and execution
            ' then continues to the cursor restore.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' Runs on both paths, because the Catch above swallows the exception.
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "Premium Version  - Do not show columns "
    ''' <summary>
    ''' Premium counterpart of the Professional method. It uses the same two-pass reset-then-hide
    ''' flow, the same cursor handling and the same error handling. It adds reset and hide rules for
    ''' report IDs 1204 and 1205.
    ''' </summary>
    Private Sub wp_HideGridColumn_Premium()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ObjValue As Long
            ' Same implicit Object-to-Long conversion as in the Professional method. A missing
            ' selection or a non-numeric Tag ends in the Catch with the grid untouched.
            ObjValue = tvReports.SelectedNode.Tag
            Select Case ObjValue
                ' This list is the Professional list plus 1204 and 1205, so those two reports also
                ' start from a clean band here. The reset-only IDs are the same as in the
                ' Professional method: 1002, 1004, 1005, 1008, 100701, 100702, 1601 and 1701.
                Case Is = 1001, 1002, 1003, 1004, 1005, 1008, 100701, 100702, 1101, 1102, 1103, 1104, 1201, 1202, 1204, 1205, 1301, 1302, 1303, 1304, 1501, 1502, 150301, 150302, 1601, 1701
                    ultragrdReports.DisplayLayout.Bands(0).Reset()
            End Select
            Select Case ObjValue
                Case Is = 1001
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Monthly Target").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Designation").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Coordinator").Hidden = True
                ' Hides the same three columns as the Professional 1003 case, in a different
                ' order. Hiding order has no effect on the result, since each line only sets one
                ' flag.
                Case Is = 1003
                    ultragrdReports.DisplayLayout.Bands(0).Columns("HSN Code").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Unit").Hidden = True
                Case Is = 1101
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Attended By").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Tentative Closure").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True
                Case Is = 1102
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Closure").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Notes").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Tentative Closure").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Attended By").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True
                Case Is = 1103
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Type").Hidden = True
                Case Is = 1104
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Tentative Closure").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Closure").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Next Followup Date").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Next Followup Time").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Next Followup Notes").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Remind On").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Assigned To").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Attended By").Hidden = True
                ' Reports 1201 and 1202 match the Professional rules. Team and Lead Type are
                ' hidden for both, and 1202 also hides Tentative Closure.
                Case Is = 1201
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Type").Hidden = True
                Case Is = 1202
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Tentative Closure").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True
                ' Reports 1204 and 1205 hide Document Type and Team and are handled only in this
                ' Premium method. Under the Professional method these IDs get neither a reset nor
                ' any hides, so they show whatever layout the band already had.
                Case Is = 1204
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Document Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True
                Case Is = 1205
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Document Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True
                Case Is = 1301
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True
                Case Is = 1302
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Unit").Hidden = True
                Case Is = 1303
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True
                Case Is = 1304
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Customer").Hidden = True
                ' Hides the same nine columns as the Professional 1501 case, with Lead Type and
                ' Team listed in swapped order.
                Case Is = 1501
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Incentive").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Payment Date").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Payment Mode").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Bank Name").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Cheque Number").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Amount Paid").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Payment Notes").Hidden = True
                Case Is = 1502
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Type").Hidden = True
                ' Same split as in the Professional method. 150301 additionally hides Incentive
                ' and Closure, while 150302 hides only Team and Lead Type.
                Case Is = 150301
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Incentive").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Closure").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Type").Hidden = True
                Case Is = 150302
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Type").Hidden = True
            End Select
        Catch ex As Exception
            ' Columns hidden before the failing line stay hidden, because no rollback is done. The
            ' user sees the exception message under the application caption.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' Restores the normal cursor after both success and a caught exception.
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

End Class
