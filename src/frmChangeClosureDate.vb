' A dialog that shows an enquiry's stored tentative closure date and lets the user pick a new one
' no earlier than the lead date, then writes it to the Enquiry table. The caller must set
' EnquiryID and pLeadDate before the form loads, because Load uses them to read the current date
' and to set the picker's lower bound. The Save button and Ctrl+S both run wp_Save, which updates
' the row, stores the chosen date in ClosureDate for the caller to read, and then closes the form.
' Escape, after a confirmation, and the Close button both go through wp_Close.
Option Explicit On
Public Class frmChangeClosureDate
    Implements ITransaction

    ''' <summary>
    ''' Filled from the database by wp_Retrieve, replaced by the picked date on save, and read back
    ''' through ClosureDate.
    ''' </summary>
    Private ws_New_ClosureDt As String
    Private lb_EditFlag As Boolean
    ''' <summary>
    ''' Enquiry key that is put into both the SELECT and the UPDATE.
    ''' </summary>
    Private ll_EnqID As Long
    ''' <summary>
    ''' Lower bound for the picker, applied in wp_setMaxDate.
    ''' </summary>
    Private wdt_LeadDate As Date

    Public Property ClosureDate() As String
        Get
            Return ws_New_ClosureDt
        End Get
        Set(ByVal value As String)
            ws_New_ClosureDt = value
        End Set
    End Property

    Public Property EnquiryID() As Long
        Get
            Return ll_EnqID
        End Get
        Set(ByVal value As Long)
            ll_EnqID = value
        End Set
    End Property

    Public Property pLeadDate() As Date
        Get
            Return wdt_LeadDate
        End Get
        Set(ByVal value As Date)
            wdt_LeadDate = value
        End Set
    End Property
    Private Sub frmChangeClosureDate_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    'To Assign Escape Key for Closing and Ctrl+S for Saving
    Private Sub frmChangeClosureDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim ll_answer As Long
        Try
            If e.KeyValue = 27 Then
                ll_answer = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker")
                If ll_answer = vbYes Then Call wp_Close()
            End If
            If e.Control Then
                Select Case e.KeyData
                    ' Ctrl+S only saves when the Save button is both enabled and visible, so the
                    ' shortcut obeys the same state as the button.
                    Case Keys.Control Or Keys.S
                        ' Save
                        If Me.btnSave.Enabled And Me.btnSave.Visible Then Call wp_Save()
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub frmChangeClosureDate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ua As String

        Try
            ' wp_Retrieve reads the row for ll_EnqID, so EnquiryID must already be set at this
            ' point.
            wp_Retrieve()
            dtpClosureDate.Focus()
            ' Once MinDate is set, the picker refuses dates before the lead date, and a current
            ' value that is earlier is raised to MinDate.
            wp_setMaxDate()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub frmChangeClosureDate_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Releases the form reference kept in ObjectForm when this window closes.
            ObjectForm.ObjfrmChangeClosureDate = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Call wp_Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub wp_Close()
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub wp_Save()
        Dim ls_dt As String

        Try

            If IsNothing(dtpClosureDate.Value.Date) Then
                epClosureDate.SetError(dtpClosureDate, "Please select Tentative Closure Date")
                Exit Sub
            End If


            ' For example, 5 March 2024 becomes "2024/03/05", which is placed as a quoted literal
            ' in the UPDATE.
            ls_dt = Format(dtpClosureDate.Value.Date, "yyyy/MM/dd")
            clsDataStore.Access.UpdateStatement("UPDATE Enquiry SET enqClosureDate='" & ls_dt & "' WHERE Enqid =" & ll_EnqID)

            ' The Date is converted implicitly to String here, so ClosureDate holds the culture's
            ' short date text rather than the yyyy/MM/dd form that was saved.
            ws_New_ClosureDt = dtpClosureDate.Value.Date
            epClosureDate.SetError(dtpClosureDate, "")

            ' The form closes only after the update succeeds. If UpdateStatement throws, the catch
            ' shows the message, the form stays open and ClosureDate keeps its old value.
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            Call wp_Save()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Paints the form and its toolstrip with the shared background colour from BasCommon.
    ''' </summary>
    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = BasCommon.gc_BackColor
            TlStrip.BackColor = BasCommon.gc_BackColor
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The renderer is assigned after InitializeComponent because TlStrip exists only once the
        ' designer code has built it.
        TlStrip.Renderer = New ClsToolbarRenderer
    End Sub
    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid

    End Function
    Public Sub wp_Add() Implements ITransaction.wp_Add

    End Sub
    Public Sub wp_Clear() Implements ITransaction.wp_Clear

    End Sub
    Public Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub
    Public Sub wp_Edit() Implements ITransaction.wp_Edit

    End Sub

    Public Sub wp_Fill() Implements ITransaction.wp_Fill

    End Sub
    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_sql As String = "SELECT enqClosureDate FROM Enquiry WHERE enqID = " & ll_EnqID
            ' The same query runs twice, once to test for DBNull and once to read the value. A
            ' NULL closure date leaves both the field and txtClosureDt unchanged.
            If Not IsDBNull(clsDataStore.Access.GetSingleValue(ls_sql)) Then ' Check Not IsDBNull
                ws_New_ClosureDt = clsDataStore.Access.GetSingleValue(ls_sql)
                txtClosureDt.Text = ws_New_ClosureDt
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' The cursor reset is outside the Try, so it runs whether or not the query failed.
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub wp_setMaxDate()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' A lead date left at Date's default is below the earliest date DateTimePicker
            ' accepts, so the setter throws and the catch reports it.
            dtpClosureDate.MinDate = pLeadDate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
