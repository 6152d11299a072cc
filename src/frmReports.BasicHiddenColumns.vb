' Sets which columns are visible in the report grid's top band, depending on which report node is
' selected in the report tree. The node's tag is read as a report code and is checked twice. The
' first check resets the band's layout for a fixed list of codes. The second check hides a fixed
' set of columns for each code, named by their keys. Errors become a critical message box, and the
' cursor shows a wait state while the work runs.
Imports System.Data.OleDb
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class frmReports
    Inherits System.Windows.Forms.Form

#Region "Basic"

    ''' <summary>
    ''' Reads tvReports.SelectedNode and changes only Bands(0) of ultragrdReports, so any child
    ''' bands keep their settings. The grid is expected to be bound to the selected report's data
    ''' before this runs, because each column key below must already exist in that band.
    ''' </summary>
    Private Sub wp_HideGridColumn_Basic()
        ' The cursor is set back to Arrow after the Try block, not to whatever it was before, and
        ' that happens whether or not an exception was caught.
        Cursor = Cursors.WaitCursor
        Dim msg As String
        Try

            ' The tag is an Object assigned to a String, so this line depends on implicit
            ' conversion. A missing selected node raises an exception here, which the Catch below
            ' turns into a message box.
            msg = tvReports.SelectedNode.Tag
            ' The string is compared with numeric Case values, so it is converted to a number for
            ' each comparison. A tag of "1104" matches 1104, while a non-numeric tag raises an
            ' exception and goes to the Catch.
            Select Case msg
                Case 1001, 1003, 1004, _
                     1101, 1103, 1104, _
                     1201, 1202, _
                     1501, 1502, _
                     150301, 150302, _
                     1601
                    ' Returns band 0 to its default settings, so columns hidden for a report shown
                    ' earlier become visible again before this report's own set is hidden. Codes
                    ' 1004 and 1601 are reset here but have no case below, so those reports show
                    ' every column. A code in neither list, such as 1002, leaves the band exactly
                    ' as it was.
                    ultragrdReports.DisplayLayout.Bands(0).Reset()

            End Select

            ' Each case hides its columns one by one. If any assignment throws, the rest of that
            ' case is skipped, and the columns already hidden stay hidden until the next reset.
            Select Case msg
                ' Code 1001 hides three columns and leaves the rest of the band visible.
                Case 1001

                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Monthly Target").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Designation").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Coordinator").Hidden = True

                ' Code 1003 also hides exactly three columns, each looked up by its key.
                Case 1003
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("HSN Code").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Unit").Hidden = True

                ' Code 1101 hides fifteen columns. Keys are matched exactly as spelled here, so a
                ' change to a column caption in the report's data must be made here as well.
                Case 1101
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Attended By").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Lead Time").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Website").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Lead Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Priority").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Refferred By").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Tentative Closure").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Mobile No").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Customer Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Region").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Next Followup Time").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Remind On").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Lead Stage").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Team").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Customer").Hidden = True



                ' Code 1103 hides ten columns, including Brand and Model, which the 1101 and 1104
                ' cases leave visible.
                Case 1103
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Mobile No").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Region").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Brand").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Customer").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Model").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Team").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Lead Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Customer Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Priority").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Lead Stage").Hidden = True

                ' Code 1104 hides eighteen columns. That is every column 1101 hides except Team,
                ' plus Next Followup Date, Next Followup Notes, Assigned To and Closure, so Team
                ' stays visible in this report.
                Case 1104
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Attended By").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Lead Time").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Website").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Lead Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Priority").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Refferred By").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Tentative Closure").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Mobile No").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Customer Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Region").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Next Followup Time").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Remind On").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Next Followup Date").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Next Followup Notes").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Assigned To").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Closure").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Lead Stage").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Customer").Hidden = True


                ' Code 1201 hides fourteen columns. Unlike 1202, it hides FollowUp Time and leaves
                ' Tentative Closure visible.
                Case 1201

                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Mobile No").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Region").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("FollowUp Time").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Next FollowUp Time").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Lead Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Team").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Customer").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Website").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Customer Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Priority").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Lead Stage").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Refferred By").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Lead Time").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Remind On").Hidden = True


                ' Code 1202 hides fourteen columns. These mostly overlap with 1201, but here
                ' Tentative Closure is hidden and FollowUp Time is not touched.
                Case 1202
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Lead Time").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Website").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Lead Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Priority").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Refferred By").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Tentative Closure").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Remind On").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Region").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Mobile No").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Customer Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Next Followup Time").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Lead Stage").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Team").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Customer").Hidden = True



                ' Code 1501 hides nineteen columns, including the payment details from Payment
                ' Date through Payment Notes and Incentive. The cheque column is looked up here as
                ' "Cheque Number".
                Case 1501
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Referred By").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Payment Date").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Payment Mode").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Bank Name").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Cheque Number").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Amount Paid").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Payment Notes").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Lead Time").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Reason").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Region").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Incentive").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Mobile No").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Website").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Customer Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Team").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Customer").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Lead Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Priority").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Lead Stage").Hidden = True


                ' Code 1502 hides fourteen columns. This is the same set that 150302 hides, only
                ' listed in a different order, so both reports show the same visible columns.
                Case 1502
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Mobile No").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Website").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Customer Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Region").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Referred By").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Lead Time").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Lead Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Customer").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Brand").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Model").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Team").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Reason").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Priority").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Lead Stage").Hidden = True

                ' Code 150301 hides twenty columns. It hides what 1501 hides and adds Closure, but
                ' its cheque column is looked up as "Cheque No", so the band for this report must
                ' use that key.
                Case 150301
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Referred By").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Payment Date").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Payment Mode").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Bank Name").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Cheque No").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Amount Paid").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Payment Notes").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Lead Time").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Reason").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Incentive").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Region").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Closure").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Lead Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Priority").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Lead Stage").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Mobile No").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Website").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Customer Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Team").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Customer").Hidden = True


                ' Code 150302 hides the same fourteen columns as 1502, with Brand and Model among
                ' them.
                Case 150302
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Referred By").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Region").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Mobile No").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Website").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Customer Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Team").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Customer").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Brand").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Model").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Lead Time").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Reason").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Lead Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Priority").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns.Item("Lead Stage").Hidden = True
            End Select

        Catch ex As Exception
            ' This handler catches every failure in the method, whether from a missing node, a
            ' non-numeric tag or a column lookup. It shows the message in a critical dialog and
            ' does not rethrow, so the caller continues with the grid partly adjusted.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' This runs after both the normal path and the Catch, so the wait cursor set at the start
        ' is removed in either case.
        Cursor = Cursors.Arrow
    End Sub

#End Region


End Class
