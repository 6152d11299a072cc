' Follow-up reminder window that frmMain's reminder timer opens (ObjectForm.ObjFrmReminder), written from its
' callers: lists my open leads whose reminder is due (today up to now, or earlier); double-click opens the lead
' in My Follow Up (Remind_EnquiryNo + wp_FillByRemind); Dismiss turns the selected lead's reminder off.
Imports System.Data.SqlClient

Public Class frmReminder

    ''' <summary>
    ''' Public so other windows can refresh the list; it rebinds the grid to a fresh table each
    ''' call, oldest reminder first.
    ''' </summary>
    Public Sub wp_Fill()
        Try
            ' Rows are kept only when all four conditions hold: reminder flag on, owned by the
            ' logged-in employee, status 0, and remind time not after now. A reminder set for
            ' 15:00 is listed from 15:00 on.
            grdReminder.DataSource = clsDataStore.Access.FillStatement(
                "SELECT enqID AS [Lead No], enqName AS [Name], enqContactPerson AS [Contact Person], enqNextFupDate AS [Followup Due Date], " &
                "enqNextFupTime AS [Next Followup Time], enqNextFupRemarks AS [Followup Details], enqRemindOn AS [Remind On] FROM Enquiry " &
                "WHERE enqIsReminderNeeded = @Remind AND empID = @empID AND enqStatus_syscID = 0 AND enqRemindOn <= @Now ORDER BY enqRemindOn",
                New SqlParameter() {New SqlParameter("@Remind", True), New SqlParameter("@empID", ObjectForm.gl_EmpID), New SqlParameter("@Now", Now)})
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Returns 0, after a warning, when no row is current, and callers treat 0 as nothing selected.
    ''' </summary>
    Private Function wf_SelectedLead() As Long
        If grdReminder.CurrentRow Is Nothing Then
            MsgBox("Please select Lead.", MsgBoxStyle.Exclamation, "QuotationTracker")
            Return 0
        End If
        ' The cell is found by the alias "Lead No" from the query in wp_Fill, so renaming that
        ' alias breaks this lookup.
        Return CLng(grdReminder.CurrentRow.Cells("Lead No").Value)
    End Function

    ''' <summary>
    ''' Shared by the double-click and the Open button.
    ''' </summary>
    Private Sub wp_OpenLead()
        Dim ll_EnqID As Long = wf_SelectedLead()
        If ll_EnqID = 0 Then Exit Sub
        ' Only one My Follow Up window is kept in ObjectForm; it is created once as an MDI child
        ' and reused after that.
        If IsNothing(ObjectForm.ObjFrmFollowUp_My) Then
            ObjectForm.ObjFrmFollowUp_My = New frmFollowUp
            ObjectForm.ObjFrmFollowUp_My.CallingFrm = "My"
            ObjectForm.ObjFrmFollowUp_My.MdiParent = BasCommon.ow_Main
            ObjectForm.ObjFrmFollowUp_My.Show()
        Else
            ObjectForm.ObjFrmFollowUp_My.Focus()
        End If
        ' The lead number is set before wp_FillByRemind runs, so it is in place for that call.
        ObjectForm.ObjFrmFollowUp_My.Remind_EnquiryNo = ll_EnqID
        ObjectForm.ObjFrmFollowUp_My.wp_FillByRemind()
    End Sub

    Private Sub grdReminder_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles grdReminder.CellDoubleClick
        Try
            ' Row index -1 is the header row, so a header double-click opens nothing.
            If e.RowIndex >= 0 Then wp_OpenLead()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        Try
            wp_OpenLead()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnDismiss_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDismiss.Click
        Try
            Dim ll_EnqID As Long = wf_SelectedLead()
            If ll_EnqID = 0 Then Exit Sub
            ' With the flag off, the lead no longer matches the wp_Fill filter.
            clsDataStore.Access.UpdateStatement("UPDATE Enquiry SET enqIsReminderNeeded = @Remind WHERE enqID = @enqID",
                New SqlParameter() {New SqlParameter("@Remind", False), New SqlParameter("@enqID", ll_EnqID)})
            ' Refilling makes the dismissed lead drop out of the list at once.
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        wp_Fill()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmReminder_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        wp_Fill()
    End Sub

    Private Sub frmReminder_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Clears the shared reference so it no longer points at a closed form.
        ObjectForm.ObjFrmReminder = Nothing
    End Sub

    Public Sub New()
        InitializeComponent()
        TlStrip.Renderer = New ClsToolbarRenderer
    End Sub
End Class
