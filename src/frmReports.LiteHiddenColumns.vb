' Chooses which columns of the report grid's top band are visible for the report selected in the
' report tree. A single routine reads the report ID from the selected node's Tag and resets band 0
' for each known report. It then hides a fixed list of columns for that report. The reset has to
' run before the hides, because resetting afterwards would clear the flags just set. Any exception
' raised inside the Try is shown in a message box. The wait cursor shown during the work is
' returned to the arrow in every case.
Imports Microsoft.Office.Interop
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win.UltraWinGrid
Partial Public Class frmReports
    Inherits System.Windows.Forms.Form

#Region "Report Navigation"
    ''' <summary>
    ''' Looks up each column by key in band 0, so the grid must already hold the selected report's
    ''' columns when this runs. Only the Hidden flags change; rows, values and column order are left
    ''' as they are.
    ''' </summary>
    Private Sub wp_HideGridColumn_Lite()
        ' The cursor is set before the Try. It is restored only after the Try/Catch, so it comes
        ' back even when an error is reported.
        Me.Cursor = Cursors.WaitCursor
        Dim ReportID As String
        Try
            ' With no node selected, SelectedNode is Nothing and reading Tag throws. The Catch
            ' reports that and no column changes. The Tag is held as text and matched against the
            ' numeric Case values below, so its text has to be one of those numbers; for example,
            ' a Tag of "1102" selects Case 1102.
            ReportID = tvReports.SelectedNode.Tag
            Select Case ReportID
                ' Resetting band 0 clears the hidden flags left by the previously shown report, so
                ' each of these reports starts from the full column set. A report added to the
                ' second Select that should start clean must also be added here.
                Case 1001, 1003, 1101, 1102, 1103, 1104, 1201, 1202, 1501, 1502, 150301, 150302
                    ' For example, going from report 1101 to report 1104 first clears the eighteen
                    ' columns that 1101 hides. The 1104 case then hides only Customer, so Team,
                    ' Mobile No, Region and the other lead columns become visible again.
                    ultragrdReports.DisplayLayout.Bands(0).Reset()
            End Select
            ' Both Selects list the same twelve IDs, so every report handled here has just been
            ' reset. Any other ID skips both blocks, and the grid keeps whatever hidden columns
            ' the previously shown report left behind.
            Select Case ReportID
                ' Each case sets Hidden on columns looked up by key. All the lines share one Try,
                ' so an exception on any line ends the case at that point. Columns before it stay
                ' hidden and the ones after it keep their reset state.
                Case 1001
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Mobile No").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Notes").Hidden = True


                    ultragrdReports.DisplayLayout.Bands(0).Columns("Joining Date").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Leaving Date").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("IsActive").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Monthly Target").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Designation").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Coordinator").Hidden = True


                Case 1003
                    ultragrdReports.DisplayLayout.Bands(0).Columns("IsActive").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("HSN Code").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Unit").Hidden = True

                ' The key "Refferred By" is spelled this way here and in 1201 and 1202. The 15xx
                ' reports use "Referred By". Each key must match the column name of that report's
                ' data exactly for the lookup to find the column.
                Case 1101
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Time").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Website").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Priority").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Stage").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Refferred By").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Tentative Closure").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Customer Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Region").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Remind On").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Next Followup Date").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Next Followup Time").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Last Followup Notes").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Attended By").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Mobile No").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Source").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Customer").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True
                ' The band is reset first, so only these columns are hidden here.
                Case 1102
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Customer").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True

                ' Besides the lead columns it shares with 1101, this report also hides Brand and
                ' Model, which 1101 leaves visible.
                Case 1103
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Mobile No").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Source").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Region").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Customer").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True

                    ultragrdReports.DisplayLayout.Bands(0).Columns("Brand").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Model").Hidden = True


                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Priority").Hidden = True

                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Stage").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Customer Type").Hidden = True

                ' Only "Customer" is hidden, after the band is reset.
                Case 1104
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Customer").Hidden = True
                ' This report hides both "FollowUp Time" and "Next Followup Time", along with the
                ' follow-up type and history columns, so only the remaining follow-up fields show.
                Case 1201
                    ultragrdReports.DisplayLayout.Bands(0).Columns("FollowUp Time").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Next Followup Time").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Region").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Mobile No").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Customer").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("FollowUp Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Followup History").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Website").Hidden = True

                    ultragrdReports.DisplayLayout.Bands(0).Columns("Customer Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Source").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Priority").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Stage").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Refferred By").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Time").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Remind On").Hidden = True
                ' This list overlaps with 1101 but also hides Notes and Last Followup Notes.
                ' Unlike 1101, it keeps Lead Stage...
                Case 1202
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Time").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Website").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Priority").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Refferred By").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Tentative Closure").Hidden = True

                    ultragrdReports.DisplayLayout.Bands(0).Columns("Remind On").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Mobile No").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Region").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Customer Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Next Followup Time").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Source").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Stage").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Customer").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Last Followup Notes").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Notes").Hidden = True

                ' This report and 150301 hide mostly the same payment and lead columns. Here the
                ' cheque column key is "Cheque Number", while 150301 uses "Cheque No". A change to
                ' one list should be checked against the column names of the other report's data.
                Case 1501
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Payment Date").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Payment Mode").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Bank Name").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Cheque Number").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Amount Paid").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Payment Notes").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Incentive").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Time").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Reason").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Region").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Referred By").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Won Amount").Hidden = True

                    ultragrdReports.DisplayLayout.Bands(0).Columns("Customer").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Mobile No").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Website").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Customer Type").Hidden = True

                    ultragrdReports.DisplayLayout.Bands(0).Columns("Source").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Stage").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Priority").Hidden = True
                ' The band is reset first, so only these two columns are hidden.
                Case 1502
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Type").Hidden = True

                ' This report hides everything that 1501 hides except the cheque column, which it
                ' looks up under a different key. It also hides Closure, leaving the remaining
                ' columns visible.
                Case 150301
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Payment Date").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Payment Mode").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Bank Name").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Cheque No").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Amount Paid").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Payment Notes").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Incentive").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Time").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Reason").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Region").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Referred By").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Won Amount").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Closure").Hidden = True

                    ultragrdReports.DisplayLayout.Bands(0).Columns("Customer").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Mobile No").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Website").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Customer Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Source").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Stage").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Priority").Hidden = True

                ' Unlike 150301, this list leaves the payment columns, Incentive, Won Amount and
                ' Closure visible. It hides Brand, Model and the lead detail columns instead.
                Case 150302
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Region").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Referred By").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Source").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Customer").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Mobile No").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Website").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Customer Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Source").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Brand").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Model").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Time").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Stage").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Priority").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Reason").Hidden = True

            End Select
        Catch ex As Exception
            ' Shows the exception text with a critical icon and this caption. Columns hidden
            ' before the failure stay hidden, because nothing here undoes them.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' Reached after both a normal finish and a handled exception, so the cursor is always
        ' reset at the end. An exception thrown from the message box itself would still skip it.
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

  End Class
