' Close Lead dialog (frmEnquiryStatus "Close Lead"), written from its callers: StaticID is the lead, pLeadDate
' its date. Marks the lead Won (1), Lost (2) or Cancel (3) with date, reason and notes; the closure list reloads.
Imports System.Data.SqlClient

Public Class frmUpdateEnquiry

    Public Property StaticID As Long
    Public Property pLeadDate As Date

    Private Sub frmUpdateEnquiry_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            dtpStatusDate.Value = Now.Date
            rbWon.Checked = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub rbStatus_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbWon.CheckedChanged, rbLost.CheckedChanged, rbCancel.CheckedChanged
        Try
            If CType(sender, RadioButton).Checked Then wp_FillReason()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ' Won lists payment modes (usrpID 5), Lost lost reasons (6), Cancel cancel reasons (7).
    Private Sub wp_FillReason()
        Dim ll_ParentID As Long = IIf(rbWon.Checked, 5, IIf(rbLost.Checked, 6, 7))
        lblReason.Text = IIf(rbWon.Checked, "Payment Mode", "Reason")
        txtBookedAmount.Enabled = rbWon.Checked
        cboReason.DataSource = clsDataStore.Access.FillStatement("SELECT usrcID,usrcName FROM usrChild WHERE usrpID = @usrpID AND usrcIsActive = @Active ORDER BY usrcName",
            New SqlParameter() {New SqlParameter("@usrpID", ll_ParentID), New SqlParameter("@Active", True)})
        cboReason.DisplayMember = "usrcName"
        cboReason.ValueMember = "usrcID"
        cboReason.SelectedIndex = -1
    End Sub

    Private Function wf_Isvalid() As Boolean
        errProvider.Clear()
        ' Only the date parts are compared, so a closing date on the same day as the lead date
        ' passes.
        If dtpStatusDate.Value.Date < pLeadDate.Date Then
            errProvider.SetError(dtpStatusDate, "Closing date cannot be before the Lead date")
            MsgBox("Closing date cannot be before the Lead date", MsgBoxStyle.Exclamation, "QuotationTracker")
            Return False
        End If
        ' The upper bound is today, so a closing date may range from the lead date through today,
        ' both days included.
        If dtpStatusDate.Value.Date > Now.Date Then
            errProvider.SetError(dtpStatusDate, "Closing date cannot be after today")
            MsgBox("Closing date cannot be after today", MsgBoxStyle.Exclamation, "QuotationTracker")
            Return False
        End If
        ' A blank amount passes here and is later saved as 0. Only text that is present but not
        ' numeric is rejected.
        If Trim(txtBookedAmount.Text) <> "" AndAlso Not IsNumeric(txtBookedAmount.Text) Then
            errProvider.SetError(txtBookedAmount, "Please enter Numeric value")
            MsgBox("Please enter Numeric value", MsgBoxStyle.Exclamation, "QuotationTracker")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Runs wf_Isvalid before any database work, then applies the status update and, for Won only,
    ''' the product copy in one transaction.
    ''' </summary>
    Private Sub wp_Save()
        Dim lo_Trans As New clsDataStore.Access.Transaction
        ' The status code is taken from the radio buttons before validation. Only one branch
        ' applies because the three buttons act as one group.
        Dim ll_Status As Long = IIf(rbWon.Checked, 1, IIf(rbLost.Checked, 2, 3))
        ' Nothing is selected after each reload of the list, so unless the user picks an entry the
        ' reference is stored as 0.
        Dim ll_UsrcID As Long = IIf(cboReason.SelectedValue Is Nothing, 0, cboReason.SelectedValue)
        Try
            ' Validation runs before BeginTransaction, so an invalid form leaves without starting
            ' a transaction.
            If Not wf_Isvalid() Then Exit Sub
            lo_Trans.BeginTransaction()
            ' The chosen entry goes to the reason column for Lost and Cancel and to the payment
            ' column for Won, and the other column gets 0. For example, Lost with entry 12 gives
            ' reason 12, payment 0 and amount 0. The reminder flag is always cleared.
            lo_Trans.UpdateStatement("UPDATE Enquiry SET enqStatus_syscID=@Status, enqStatusDate=@Date, enqReason_usrcID=@Reason, " &
                "enqPaymentType_usrcID=@Payment, enqBookedAmount=@Amount, enqStatusRemarks=@Remarks, enqIsReminderNeeded=@Remind WHERE enqID=@enqID",
                New SqlParameter() {New SqlParameter("@Status", ll_Status), New SqlParameter("@Date", dtpStatusDate.Value.Date),
                    New SqlParameter("@Reason", IIf(ll_Status = 1, 0, ll_UsrcID)), New SqlParameter("@Payment", IIf(ll_Status = 1, ll_UsrcID, 0)),
                    New SqlParameter("@Amount", IIf(ll_Status = 1 And IsNumeric(txtBookedAmount.Text), Val(txtBookedAmount.Text), 0)),
                    New SqlParameter("@Remarks", Trim(txtRemarks.Text)), New SqlParameter("@Remind", False), New SqlParameter("@enqID", StaticID)})
            ' A won lead's products become its ordered products (re-opening a lead deletes them).
            If ll_Status = 1 Then
                lo_Trans.InsertStatement("INSERT INTO OrderProduct (enqID,prodID,bndID,opModel,opDescription,opQuantity,opRate,opAmount) " &
                    "SELECT enqID,prodID,bndID,epModel,epDescription,epQuantity,epRate,epAmount FROM EnquiryProduct WHERE enqID=@enqID",
                    New SqlParameter() {New SqlParameter("@enqID", StaticID)})
            End If
            ' The commit comes only after both statements, so if the product copy fails the status
            ' update is rolled back with it.
            lo_Trans.CommitTransaction()
            MsgBox("Lead Closed.", MsgBoxStyle.Information, "QuotationTracker")
            ' Setting DialogResult to OK tells the caller that the lead was closed and that its
            ' list needs reloading.
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            lo_Trans.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        wp_Save()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmUpdateEnquiry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Ctrl+S saves only while the Save button is enabled. Key value 27 is Escape, which
            ' closes the dialog without saving.
            If e.KeyData = (Keys.Control Or Keys.S) AndAlso btnSave.Enabled Then wp_Save()
            If e.KeyValue = 27 Then Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Public Sub New()
        InitializeComponent()
        ' The renderer is set after InitializeComponent because the toolbar is created there.
        TlStrip.Renderer = New ClsToolbarRenderer
    End Sub
End Class
