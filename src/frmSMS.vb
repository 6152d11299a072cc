''' <summary>
''' A dialog that shows a prepared text message for one recipient, lets the user add a note, and
''' then either sends it or copies it to the clipboard. The caller sets SMSName, SMSMobile,
''' SMSMessage, pCanSendSMS and p_CallingFrm before the form loads. Load copies those values into
''' the text boxes and reads the enable flag for the matching SMS type. Sending checks pCanSendSMS
''' first, then that flag, and then passes the message with the note appended to the Employee or
''' Customer SMS class. Copy builds a similar text and places it on the clipboard.
''' </summary>
Public Class frmSMS
    Private ws_SmsName As String
    Private ws_SmsMobile As String
    Private ws_SmsMessage As String
    ''' <summary>
    ''' These are filled only by Load, and only for the matching caller type, so the flag for the
    ''' other type stays False.
    ''' </summary>
    Private wb_cp_Employee_SMS As Boolean
    Private wb_cp_Customer_SMS As Boolean
    ''' <summary>
    ''' Only the exact values "Employee" and "Customer" select a branch; any other value makes
    ''' wp_SMS pass both Select blocks without sending anything or showing a message.
    ''' </summary>
    Private ws_Callingfrm As String
    ''' <summary>
    ''' The caller sets this to False when the recipient has no mobile number; wp_SMS then refuses
    ''' to send before checking anything else.
    ''' </summary>
    Private wb_CanSendSMS As Boolean

    Public Property p_CallingFrm() As String
        Get
            Return ws_Callingfrm
        End Get
        Set(ByVal Value As String)
            ws_Callingfrm = Value
        End Set
    End Property

    Public Property SMSName() As String
        Get
            Return ws_SmsName
        End Get
        Set(ByVal Value As String)
            ws_SmsName = Value
        End Set
    End Property

    Public Property SMSMobile() As String
        Get
            Return ws_SmsMobile
        End Get
        Set(ByVal Value As String)
            ws_SmsMobile = Value
        End Set
    End Property

    Public Property SMSMessage() As String
        Get
            Return ws_SmsMessage
        End Get
        Set(ByVal Value As String)
            ws_SmsMessage = Value
        End Set
    End Property

    Public Property pCanSendSMS() As Boolean
        Get
            Return wb_CanSendSMS
        End Get
        Set(ByVal Value As Boolean)
            wb_CanSendSMS = Value
        End Set
    End Property

    Public Sub New()
        InitializeComponent()

        '-- Toolstrip Rendering
        TlStripSMS.Renderer = New ClsToolbarRenderer

    End Sub

    ''' <summary>
    ''' Every close path runs this, including the Close call after a successful send, and it sets
    ''' objfrmSMS to Nothing.
    ''' </summary>
    Private Sub frmSMS_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Cursor = Cursors.WaitCursor

        Try
            '-- Nullify Object
            objfrmSMS = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Escape asks for confirmation before closing. Ctrl+S and Ctrl+O run the same routines as the
    ''' toolbar buttons, but only while the matching button is enabled and visible, so a shortcut
    ''' cannot bypass a hidden or disabled button.
    ''' </summary>
    Private Sub frmSMS_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Dim ls_MessageBox As Long

        Try
            '-- Close Form (Using Esc) 
            If e.KeyValue = Keys.Escape Then
                ls_MessageBox = MsgBox("Close Screen ?", MsgBoxStyle.YesNo)
                If ls_MessageBox = vbYes Then
                    Me.Close()
                End If
            End If

            '-- SMS (Using Ctrl S)
            If e.Control Then
                ' KeyData includes every modifier, so Ctrl+Shift+S does not match Control Or S and
                ' does nothing.
                Select Case e.KeyData
                    Case Keys.Control Or Keys.S
                        If tsbSendSMS.Enabled = True And tsbSendSMS.Visible Then
                            wp_SMS()
                        End If

                        '-- Copy (Using Ctrl O)
                    Case Keys.Control Or Keys.O
                        If tsbCopy.Enabled = True And tsbCopy.Visible Then
                            wp_Copy()
                        End If

                End Select
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' The properties are read only once, here. For example, SMSName "Ann" and SMSMobile "98765"
    ''' show as "Ann (98765)". Changing the properties after the form loads does not update the text
    ''' boxes.
    ''' </summary>
    Private Sub frmSMS_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            txtSMSTo.Text = SMSName & " (" & SMSMobile & ")"

            txtSMSMessage.Text = SMSMessage

            '-- Get CP Info
            Select Case p_CallingFrm
                Case "Employee"
                    wp_Get_CP_EmployeeSMS()

                Case "Customer"
                    wp_Get_CP_CustomerSMS()

            End Select


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub tsbSendSMS_Click(sender As Object, e As EventArgs) Handles tsbSendSMS.Click
        Try
            wp_SMS()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' The checks run in a fixed order: mobile number present, then the enable flag for the caller
    ''' type, then the send. Each Exit Try jumps past End Try, so the wait cursor is still reset to
    ''' Arrow when a check fails.
    ''' </summary>
    Private Sub wp_SMS()
        Me.Cursor = Cursors.WaitCursor
        Dim ls_Msg As String
        Try
            If pCanSendSMS = False Then
                ls_Msg = ""
                ls_Msg = ("SMS Cannot be Sent." & vbNewLine) & "Please set the Mobile No."
                MsgBox(ls_Msg, MsgBoxStyle.Critical, "QuotationTracker")
                Exit Try
            End If

            '-- Check CP
            Select Case p_CallingFrm
                Case "Employee"
                    If wb_cp_Employee_SMS = False Then
                        MsgBox("Employee SMS is not configured in Control Panel." & vbNewLine _
                               & "Contact your Administrator or Galbetia for more details.", MsgBoxStyle.Critical, "QuotationTracker")
                        Exit Try
                    End If

                Case "Customer"
                    If wb_cp_Customer_SMS = False Then
                        MsgBox("Customer SMS is not configured in Control Panel." & vbNewLine _
                               & "Contact your Administrator or Galbetia for more details.", MsgBoxStyle.Critical, "QuotationTracker")
                        Exit Try
                    End If

            End Select

            '-- Send SMS
            Select Case p_CallingFrm
                Case "Employee"
                    wp_Send_EmployeeSMS()

                Case "Customer"
                    wp_Send_CustomerSMS()

            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' IsEnable is read once per load, so the dialog keeps using this value even if the setting
    ''' changes while it is open.
    ''' </summary>
    Private Sub wp_Get_CP_EmployeeSMS()
        Me.Cursor = Cursors.WaitCursor
        Dim o_Employee_SMS As clsApp.Utility.SMS.Employee

        Try
            o_Employee_SMS = New clsApp.Utility.SMS.Employee
            wb_cp_Employee_SMS = o_Employee_SMS.IsEnable

            '-- Destroy Object
            o_Employee_SMS = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub wp_Get_CP_CustomerSMS()
        Me.Cursor = Cursors.WaitCursor
        Dim o_Customer_SMS As clsApp.Utility.SMS.Customer

        Try
            o_Customer_SMS = New clsApp.Utility.SMS.Customer
            wb_cp_Customer_SMS = o_Customer_SMS.IsEnable

            '-- Destroy Object
            o_Customer_SMS = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' The message text comes from the text box, so any edits the user made are sent, and
    ''' ws_SmsMessage is overwritten. For example, message "Hi" with note "Call" becomes "Hi", a
    ''' blank line, then "Note: Call".
    ''' </summary>
    Private Sub wp_Send_EmployeeSMS()
        Me.Cursor = Cursors.WaitCursor
        Dim o_Employee_SMS As New clsApp.Utility.SMS.Employee

        Try
            '-- Append NOTE
            If txtNote.Text <> "" Then
                ws_SmsMessage = (txtSMSMessage.Text & vbNewLine & vbNewLine & "Note: " & txtNote.Text)
            Else
                ws_SmsMessage = txtSMSMessage.Text
            End If

            '-- Send SMS
            o_Employee_SMS.SendSMS(ws_SmsMobile, ws_SmsMessage)
            MsgBox("SMS sent successfully", MsgBoxStyle.Information, "QuotationTracker")

            ' If SendSMS throws, the success box and this Close are skipped, and the form stays
            ' open with the error shown.
            Me.Close()

            '-- Destroy Object
            o_Employee_SMS = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' This mirrors wp_Send_EmployeeSMS and differs only in using the Customer SMS class.
    ''' </summary>
    Private Sub wp_Send_CustomerSMS()
        Me.Cursor = Cursors.WaitCursor
        Dim o_Customer_SMS As New clsApp.Utility.SMS.Customer

        Try
            '-- Append NOTE
            If txtNote.Text <> "" Then
                ws_SmsMessage = (txtSMSMessage.Text & vbNewLine & vbNewLine & "Note: " & txtNote.Text)
            Else
                ws_SmsMessage = txtSMSMessage.Text
            End If

            '-- Send SMS
            o_Customer_SMS.SendSMS(ws_SmsMobile, ws_SmsMessage)
            MsgBox("SMS sent successfully", MsgBoxStyle.Information, "QuotationTracker")

            Me.Close()

            '-- Destroy Object
            o_Customer_SMS = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub tsbClose_Click(sender As Object, e As EventArgs) Handles tsbSmsClose.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub tsbCopy_Click(sender As Object, e As EventArgs) Handles tsbCopy.Click
        Try
            wp_Copy()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' The note follows a single line break here instead of a blank line, so the copied text
    ''' differs slightly from the text that would be sent. The form stays open after copying.
    ''' </summary>
    Private Sub wp_Copy()
        Me.Cursor = Cursors.WaitCursor
        Dim l_Message As String = ""

        Try
            '-- Append NOTE
            If txtNote.Text = "" Then
                l_Message = txtSMSMessage.Text
            Else
                l_Message = (txtSMSMessage.Text & vbNewLine & "Note: " & txtNote.Text)
            End If

            ' The clipboard is cleared before the new text is set, so earlier contents in other
            ' formats are removed.
            Clipboard.Clear()
            Clipboard.SetText(l_Message)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

End Class
