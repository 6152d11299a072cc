' Shows an email compose dialog whose recipient, subject, message, calling context and send
' permission are set through the public properties before the form is shown. On load those values
' fill the text boxes, and the IsEnable result of the mail class that matches p_CallingFrm
' ("Employee" or "Customer") is cached in a flag. Sending, from the toolbar or Ctrl+S, goes
' through wp_Mail. It checks pCanSendMail and that flag, then calls the matching send method,
' which builds the body from the message and optional note, calls SendMail and closes the form on
' success. wp_Copy puts a similar body on the clipboard instead.
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports QuotationTracker.clsApp

Public Class frmEmail

    ''' <summary>
    ''' These fields back the public properties; the send methods overwrite ws_EmailSubject and
    ''' ws_EmailMsg with the text as edited in the form.
    ''' </summary>
    Private ws_EmailID As String
    Private ws_EmailName As String
    Private ws_EmailSubject As String
    Private ws_EmailMsg As String
    ''' <summary>
    ''' These flags start False and are set only during Load, so for any other p_CallingFrm value,
    ''' or when the IsEnable lookup throws, they stay False.
    ''' </summary>
    Private wb_cp_Employee_Email As Boolean
    Private wb_cp_Customer_Email As Boolean
    ''' <summary>
    ''' Only the exact values "Employee" and "Customer" select a mail class; any other value loads
    ''' the form but never sends.
    ''' </summary>
    Private ws_Callingfrm As String

    ''' <summary>
    ''' Set by the caller; when False, wp_Mail shows a message and sends nothing, whatever the
    ''' cached flags say.
    ''' </summary>
    Private wb_CanSendMail As Boolean

    Public Property p_CallingFrm() As String
        Get
            p_CallingFrm = ws_Callingfrm
        End Get
        Set(ByVal Value As String)
            ws_Callingfrm = Value
        End Set
    End Property

    Public Property MailID() As String
        Get
            MailID = ws_EmailID
        End Get
        Set(ByVal Value As String)
            ws_EmailID = Value
        End Set
    End Property

    Public Property EmailName() As String
        Get
            EmailName = ws_EmailName
        End Get
        Set(ByVal Value As String)
            ws_EmailName = Value
        End Set
    End Property

    Public Property Subject() As String
        Get
            Subject = ws_EmailSubject
        End Get
        Set(ByVal Value As String)
            ws_EmailSubject = Value
        End Set
    End Property

    Public Property Message() As String
        Get
            Message = ws_EmailMsg
        End Get
        Set(ByVal Value As String)
            ws_EmailMsg = Value
        End Set
    End Property

    Public Property pCanSendMail() As Boolean
        Get
            pCanSendMail = wb_CanSendMail
        End Get
        Set(ByVal Value As Boolean)
            wb_CanSendMail = Value
        End Set
    End Property


    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        TlStripEmail.Renderer = New ClsToolbarRenderer

    End Sub
    ''' <summary>
    ''' Builds the body from the edited message and note, with a blank line before the note (message
    ''' "Hi", note "Call" gives "Hi", an empty line, then "Note: Call"). If SendMail throws, the
    ''' form stays open with its text intact so the user can retry.
    ''' </summary>
    Private Sub wp_Send_EmployeeEmail()

        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ObjEmpEmail As New Utility.Mail.Employee

            ws_EmailSubject = txtMailSubject.Text
            If txtNote.Text <> "" Then
                ws_EmailMsg = txtMailMsg.Text & vbCrLf & vbCrLf & "Note: " & txtNote.Text
            Else
                ws_EmailMsg = txtMailMsg.Text
            End If

            ObjEmpEmail.SendMail(ws_EmailID, ws_EmailSubject, ws_EmailMsg)
            MsgBox("Email sent successfully", MsgBoxStyle.Information, "QuotationTracker")
            ' The form closes only after SendMail returns without an exception; a failure goes to
            ' Catch instead.
            Me.Close()
            ObjEmpEmail = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
   
    Private Sub frmEmail_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Clears the objfrmEmail reference held outside this class, so the closed form is not
            ' reused through it.
            objfrmEmail = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub frmEmail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Dim wlng_Msg As Long

            If e.KeyValue = Keys.Escape Then
                wlng_Msg = MsgBox("Close Screen ?", MsgBoxStyle.YesNo)
                ' MsgBox returns 6 (MsgBoxResult.Yes) for Yes; No leaves the form open.
                If wlng_Msg = 6 Then
                    Me.Close()
                End If
            End If
            ' Each shortcut runs only while its toolbar button is both enabled and visible, so
            ' hiding or disabling a button also turns off its shortcut.
            If e.Control Then
                Select Case e.KeyData
                    Case Keys.Control Or Keys.S
                        If tsbMailMe.Enabled And tsbMailMe.Visible Then
                            wp_Mail()
                        End If
                    Case Keys.Control Or Keys.O
                        If tsbCopy.Enabled And tsbCopy.Visible Then
                            wp_Copy()
                        End If
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    Private Sub frmEmail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The recipient box shows the name followed by the address in parentheses; it is
            ' display only, and sending always uses MailID.
            txtMailTo.Text = EmailName & " (" & MailID & ")"
            txtMailSubject.Text = Subject
            txtMailMsg.Text = Message
            ' The enable flag is read once here, so a later change in the control panel is not
            ' seen until the form is opened again.
            Select Case p_CallingFrm
                Case "Employee"
                    wp_Get_CP_EmployeeEmail()
                Case "Customer"
                    wp_Get_CP_CustomerEmail()
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsbmailClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbmailClose.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsbMailMe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbMailMe.Click
        Try
            wp_Mail()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_Mail()
        Me.Cursor = Cursors.WaitCursor
        Dim ls_dt As String
        Try
            ' Exit Try skips the remaining checks and the send but still reaches the cursor reset
            ' below.
            If Not pCanSendMail Then
                ls_dt = ""
                ls_dt = "Email Cannot be Sent." & vbCrLf & _
                            "Please set the Email Id."
                MsgBox(ls_dt, MsgBoxStyle.Critical, "QuotationTracker")
                Exit Try
            End If
            ' Any p_CallingFrm value other than these two passes both Select blocks without a
            ' message and without sending.
            Select Case p_CallingFrm
                Case "Employee"
                    If Not wb_cp_Employee_Email Then
                        MsgBox("Employee Email is not configured in Control Panel." & vbCrLf & "Contact your Administrator or Galbetia for more details.", MsgBoxStyle.Critical, "QuotationTracker")
                        Exit Try
                    End If
                Case "Customer"
                    If Not wb_cp_Customer_Email Then
                        MsgBox("Customer Email is not configured in Control Panel." & vbCrLf & "Contact your Administrator or Galbetia for more details.", MsgBoxStyle.Critical, "QuotationTracker")
                        Exit Try
                    End If
            End Select
            Select Case p_CallingFrm
                Case "Employee"
                    wp_Send_EmployeeEmail()
                Case "Customer"
                    wp_Send_CustomerEmail()
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Builds the body the same way as the employee path, but it does not change the cursor itself
    ''' because wp_Mail already does. It passes False and an empty string as the two extra SendMail
    ''' arguments.
    ''' </summary>
    Private Sub wp_Send_CustomerEmail()
        Try
            Dim ObjCustMail As New Utility.Mail.Customer

            ws_EmailSubject = txtMailSubject.Text
            If txtNote.Text <> "" Then
                ws_EmailMsg = txtMailMsg.Text & vbCrLf & vbCrLf & "Note: " & txtNote.Text
            Else
                ws_EmailMsg = txtMailMsg.Text
            End If

            ObjCustMail.SendMail(ws_EmailID, ws_EmailSubject, ws_EmailMsg, False, "")
            MsgBox("Email sent successfully", MsgBoxStyle.Information, "QuotationTracker")
            Me.Close()
            ObjCustMail = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
        End Try
    End Sub

    Private Sub tsbCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbCopy.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Copy()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Puts only a single line break before the note, unlike the blank line in the sent body. When
    ''' both the message and the note are empty, Clipboard.SetText rejects the empty string, and the
    ''' exception is shown in the Catch block.
    ''' </summary>
    Private Sub wp_Copy()
        Me.Cursor = Cursors.WaitCursor
        Dim ls_dt As String = ""
        Try
            If txtNote.Text = "" Then
                ls_dt = txtMailMsg.Text
            Else
                ls_dt = txtMailMsg.Text & vbCrLf & "Note: " & txtNote.Text
            End If
            ' The clipboard is cleared first, so if SetText fails it no longer holds the earlier
            ' contents.
            Clipboard.Clear()
            Clipboard.SetText(ls_dt)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Caches whether employee mail is enabled. If creating the object or reading IsEnable throws,
    ''' the flag keeps its False default and wp_Mail refuses to send.
    ''' </summary>
    Private Sub wp_Get_CP_EmployeeEmail()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ObjEmpEmail As New Utility.Mail.Employee
            wb_cp_Employee_Email = ObjEmpEmail.IsEnable
            ObjEmpEmail = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The customer counterpart of the lookup above, with the same fallback to False when an
    ''' exception occurs.
    ''' </summary>
    Private Sub wp_Get_CP_CustomerEmail()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ObjCustMail As New Utility.Mail.Customer
            wb_cp_Customer_Email = ObjCustMail.IsEnable
            ObjCustMail = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
