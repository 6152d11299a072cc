' Hides columns in the first band of the report grid, choosing them by the report selected in the
' tree view. The selected node's Tag serves as a numeric report key. For a fixed set of keys the
' band is first reset to its defaults, and a second Select Case then hides that report's own list
' of columns by key. Any exception is shown in a message box rather than passed on, and the wait
' cursor is put back afterwards. The method reads tvReports and changes ultragrdReports, so it
' must run after the grid holds the selected report's columns, because each lookup by name needs
' that column to exist.
Imports System.Data.SqlClient
Imports ZipHelper

Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport


Partial Public Class frmReports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing. Its only inputs are the current tree selection and
    ''' the grid's current band, and its only effect is on column visibility in band 0.
    ''' </summary>
    Private Sub wp_HideGridColumn_Standard()

        ' The cursor is set before the Try. It is restored after End Try, which is reached on
        ' success and after the Catch alike, because the Catch handles every Exception and does
        ' not rethrow.
        Me.Cursor = Cursors.WaitCursor

        Try
            ' Tag is an Object assigned to a String without conversion, so the file builds only
            ' with Option Strict Off. If nothing is selected, reading SelectedNode.Tag throws, and
            ' the Catch below reports it.
            Dim nKey As String = tvReports.SelectedNode.Tag
            ' Stays False for keys outside the first list. For those keys the band keeps whatever
            ' layout it already had, and the second Select Case adds no hiding because it has no
            ' case for them.
            Dim bUnHideAll As Boolean = False

            ' The String key is compared with Integer literals, so VB converts the string to a
            ' number for each comparison. A Tag of "1303" matches 1303, and a Tag that is not
            ' numeric raises a cast error that ends up in the Catch.
            Select Case nKey
                ' This list is wider than the cases below. Keys 1004, 1005, 100701 and 100702 are
                ' reset here but hide nothing afterwards, so those reports show every column of
                ' band 0.
                Case 1001, 1002, 1003, 1004, 1005, 100701, 100702, 1101, 1102, 1103, 1104, 1201, 1202, 1301, 1302, 1303, 1304, 1501, 1502, 150301, 150302, 1601
                    bUnHideAll = True
            End Select

            If bUnHideAll = True Then
                ' Returns band 0 to its default settings before this report's list is applied.
                ' Without it, columns hidden for the previously shown report could stay hidden
                ' when switching reports.
                ultragrdReports.DisplayLayout.Bands(0).Reset()
            End If

            ' Each case below hides columns by their key in band 0. A name must match the column
            ' key that this report's data produces, character for character. For example, 1501
            ' hides "Cheque Number" while 150301 hides "Cheque No", and 1101 hides "Refferred By"
            ' while 1501 hides "Referred By".
            Select Case nKey
                ' Worked example: selecting the node tagged 1001 matches the first list, so the
                ' band is reset. Then only these three columns are hidden and every other column
                ' stays visible.
                Case 1001   ' CUSTOMER MASTER REPORT 
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Monthly Target").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Coordinator").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Designation").Hidden = True

                ' Everything after the reset stays visible except these six contact and
                ' classification columns.
                Case 1002   ' CONTACT PERSON REPORT
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Mobile No").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Website").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Customer Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Region").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Fax No").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Tax No").Hidden = True

                ' Hides three descriptive columns, so the item report opens with the remaining
                ' columns.
                Case 1003   ' ITEM MASTER REPORT 
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("HSN Code").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Unit").Hidden = True

                ' The first twelve columns in this list are also hidden by 1104 below. This case
                ' additionally hides "Lead Stage" and "Team", while 1104 goes on with follow-up
                ' and assignment columns instead.
                Case 1101   ' GENERATED LEAD REPORT 
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Attended By").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Time").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Website").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Priority").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Refferred By").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Tentative Closure").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Mobile No").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Customer Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Region").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Next Followup Time").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Remind On").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Stage").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True

                ' No statements follow, so for key 1102 the reset above is the only effect and
                ' every column of band 0 is shown.
                Case 1102   ' PROPOSALS SENT REPORT 

                ' Hides eight columns. "Brand" is hidden here but not in the lead cases, since a
                ' quotation row can carry item details.
                Case 1103   ' QUOTATION REPORT 
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Mobile No").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Region").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Brand").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Customer Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Priority").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Stage").Hidden = True

                ' Repeats the 1101 list and then also hides the next follow-up date and notes,
                ' "Assigned To", "Closure" and "Lead Stage", so seventeen columns are hidden in
                ' all.
                Case 1104   ' UPCOMING FOLLOWUPS REPORT 
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Attended By").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Time").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Website").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Priority").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Refferred By").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Tentative Closure").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Mobile No").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Customer Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Region").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Next Followup Time").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Remind On").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Next Followup Date").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Next Followup Notes").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Assigned To").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Closure").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Stage").Hidden = True

                ' Uses "FollowUp Time" and "Next FollowUp Time" with a capital U. These are
                ' different keys from "Next Followup Time" in the lead cases, and each must match
                ' the column name of this report.
                Case 1201   ' FOLLOWUP STATUS REPORT 
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Mobile No").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Region").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("FollowUp Time").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Next FollowUp Time").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Website").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Customer Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Priority").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Stage").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Refferred By").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Time").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Remind On").Hidden = True

                ' Hides thirteen columns, much like 1101. It leaves "Attended By" visible but
                ' hides "Remind On" and "Lead Stage".
                Case 1202   ' LEAD CONVERSION REPORT 
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Time").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Website").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Priority").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Refferred By").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Tentative Closure").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Remind On").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Region").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Mobile No").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Customer Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Next Followup Time").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Stage").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True

                ' The order cases 1301 to 1304 all hide "Customer", so that column stays hidden
                ' whichever order report is chosen, even though the reset restores it first.
                Case 1301   ' ORDER REPORT
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Contact Person").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Tax No").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Customer").Hidden = True

                ' Item-wise orders also hide "Brand" and "Unit", on top of "Team" and "Customer".
                Case 1302   ' ORDER REPORT (ITEM WISE) 
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Brand").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Unit").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Customer").Hidden = True

                ' Hides the "Taxable Items" column together with "Team" and "Customer".
                Case 1303   ' TAX WISE ORDER REPORT 
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Taxable Items").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Customer").Hidden = True

                ' Only one column is hidden, so the delivery report shows everything else in band
                ' 0.
                Case 1304   ' DC REPORT
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Customer").Hidden = True

                ' Hides eighteen columns, including all the payment-detail columns ("Payment Date"
                ' through "Payment Notes") and "Incentive".
                Case 1501   ' PAYMENT REPORT 
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Referred By").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Payment Date").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Payment Mode").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Bank Name").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Cheque Number").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Amount Paid").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Payment Notes").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Time").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Reason").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Region").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Incentive").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Mobile No").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Website").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Customer Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Priority").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Stage").Hidden = True


                ' Unlike 1501, the payment-detail and "Incentive" columns stay visible here, while
                ' "Brand" is hidden.
                Case 1502   ' INCENTIVE REPORT 
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Mobile No").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Website").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Customer Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Region").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Referred By").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Brand").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Time").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Reason").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Priority").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Stage").Hidden = True


                ' Close to 1501 but with "Cheque No" instead of "Cheque Number", and it also hides
                ' "Closure". Each key has to match the column name this detail report produces, or
                ' the lookup fails.
                Case 150301 ' INCENTIVE REPORT - EMPLOYEE WISE -> Details
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Referred By").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Payment Date").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Payment Mode").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Bank Name").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Cheque No").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Amount Paid").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Payment Notes").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Time").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Reason").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Incentive").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Region").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Closure").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Priority").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Stage").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Mobile No").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Website").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Customer Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True

                ' Hides the same twelve columns as 1502, only in a different order. Because hiding
                ' one column does not depend on another, the order of these lines does not change
                ' the result.
                Case 150302 ' INCENTIVE REPORT - EMPLOYEE WISE - Summary
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Referred By").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Region").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Mobile No").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Website").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Customer Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Team").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Brand").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Type").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Time").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Reason").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Priority").Hidden = True
                    ultragrdReports.DisplayLayout.Bands(0).Columns("Lead Stage").Hidden = True

            End Select

        Catch ex As Exception
            ' Reports any failure (no selection, a Tag that is not numeric, or a failed column
            ' lookup) without stopping the form. A failure inside a case skips the rest of that
            ' case, and columns already hidden before the failure stay hidden.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        ' Runs on both the normal and the error path, so the wait cursor set at the start never
        ' stays after the method ends.
        Me.Cursor = Cursors.Arrow

    End Sub
End Class
