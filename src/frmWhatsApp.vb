''' <summary>
''' Shows a recipient and a prefilled message, lets the user add a note, then copies the composed
''' text to the clipboard or sends it to the stored mobile number through clsApp.Utility.WhatsApp.
''' Callers set WhatsAppName, WhatsAppMobile, WhatsAppMessage, p_CallingFrm and pCanSendSMS before
''' the form loads, because Load copies them into the text boxes only once. Sending is gated on
''' pCanSendSMS and routed by p_CallingFrm; a successful send closes the form, and closing clears
''' the shared ObjectForm.go_frmWhatsApp reference. Errors are shown in a message box at each step
''' rather than passed up.
''' </summary>
Public Class frmWhatsApp
    Private ws_WhatsAppName As String
    Private ws_WhatsAppMobile As String
    ''' <summary>
    ''' Holds the caller's text until a send overwrites it with the composed message, note included.
    ''' </summary>
    Private ws_WhatsAppMessage As String
    Private wb_Employee_WhatsApp As Boolean
    Private wb_Customer_WhatsApp As Boolean
    ''' <summary>
    ''' Matched by wp_WhatsApp against "Employee" or "Customer"; any other value, including Nothing,
    ''' sends nothing and leaves the form open.
    ''' </summary>
    Private ws_Callingfrm As String
    ''' <summary>
    ''' Backs pCanSendSMS and starts as False, so sending is refused unless the caller sets it.
    ''' </summary>
    Private wb_CanSendWhatsApp As Boolean

    Public Property p_CallingFrm() As String
        Get
            Return ws_Callingfrm
        End Get
        Set(ByVal Value As String)
            ws_Callingfrm = Value
        End Set
    End Property
    Public Property WhatsAppName() As String
        Get
            Return ws_WhatsAppName
        End Get
        Set(ByVal Value As String)
            ws_WhatsAppName = Value
        End Set
    End Property
    Public Property WhatsAppMobile() As String
        Get
            Return ws_WhatsAppMobile
        End Get
        Set(ByVal Value As String)
            ws_WhatsAppMobile = Value
        End Set
    End Property
    Public Property WhatsAppMessage() As String
        Get
            Return ws_WhatsAppMessage
        End Get
        Set(ByVal Value As String)
            ws_WhatsAppMessage = Value
        End Set
    End Property
    ''' <summary>
    ''' Despite the name, this is the flag wp_WhatsApp checks before any WhatsApp send.
    ''' </summary>
    Public Property pCanSendSMS() As Boolean
        Get
            Return wb_CanSendWhatsApp
        End Get
        Set(ByVal Value As Boolean)
            wb_CanSendWhatsApp = Value
        End Set
    End Property
    Private Sub frmWhatsApp_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Runs on every close path (toolbar, Escape or a successful send), so the shared
            ' reference never outlives the form.
            ObjectForm.go_frmWhatsApp = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub frmWhatsApp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Dim ls_Ans As Long
            ' Escape only closes after the user answers Yes; No leaves the form untouched.
            If e.KeyValue = Windows.Forms.Keys.Escape Then
                ls_Ans = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker")
                If ls_Ans = vbYes Then
                    wp_Close()
                End If
            End If
            If e.Control = True Then
                ' Ctrl+S and Ctrl+O mirror the toolbar buttons and run only when the matching
                ' button is both enabled and visible.
                If e.KeyData = Windows.Forms.Keys.Control + Windows.Forms.Keys.S Then
                    If tsbSendWhatsApp.Enabled And tsbSendWhatsApp.Visible = True Then
                        wp_WhatsApp()
                    End If
                ElseIf e.KeyData = Windows.Forms.Keys.Control + Windows.Forms.Keys.O Then
                    If tsbCopy.Enabled And tsbCopy.Visible = True Then
                        wp_Copy()
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub frmWhatsApp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            ' A name of "Sales" and a mobile of "12345" show as "Sales (12345)".
            txtWhatsAppTo.Text = WhatsAppName & " (" & WhatsAppMobile & ")"
            txtWhatsAppMessage.Text = WhatsAppMessage
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub tsbWhatsAppClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbWhatsAppClose.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub wp_Close()
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Public Sub New()
        ' This call is required by the Windows Form Designer. 
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call. 
        Me.TlStripWhatsApp.Renderer = New ClsToolbarRenderer()

    End Sub

    Private Sub tsbCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbCopy.Click
        Try
            wp_Copy()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub wp_Copy()
        Me.Cursor = Cursors.WaitCursor
        Dim ls_Message As String = ""
        Try
            ' The copy joins the note with one line break, while both send paths insert a blank
            ' line before "Note: ".
            If txtNote.Text = "" Then
                ls_Message = txtWhatsAppMessage.Text
            Else
                ls_Message = txtWhatsAppMessage.Text & vbNewLine & "Note: " & txtNote.Text
            End If
            ' Clipboard.SetText throws on an empty string, so an empty message with no note ends
            ' in the error box.
            System.Windows.Forms.Clipboard.Clear()
            System.Windows.Forms.Clipboard.SetText(ls_Message)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub tsbSendWhatsApp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbSendWhatsApp.Click
        Try
            wp_WhatsApp()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub wp_WhatsApp()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Exit Try skips the dispatch but still reaches the cursor reset below.
            If Not pCanSendSMS Then
                Dim ls_ErrMessage As String = ""
                ls_ErrMessage = "WhatsApp Message Cannot be Sent." & vbNewLine & "Please set the Mobile No."
                MsgBox(ls_ErrMessage, MsgBoxStyle.Critical, "QuotationTracker")
                Exit Try
            End If
            ' There is no Case Else, so an unknown caller value silently does nothing.
            Select Case p_CallingFrm
                Case "Employee"
                    wp_Send_EmployeeWhatsApp()
                Case "Customer"
                    wp_Send_CustomerWhatsApp()
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub wp_Send_EmployeeWhatsApp()
        Me.Cursor = Cursors.WaitCursor
        Dim lo_WhatsApp As New clsApp.Utility.WhatsApp
        Try
            If txtNote.Text <> "" Then
                ' Writing back into the field means WhatsAppMessage afterwards returns the text
                ' actually sent.
                ws_WhatsAppMessage = txtWhatsAppMessage.Text & vbNewLine & vbNewLine & "Note: " & txtNote.Text
            Else
                ws_WhatsAppMessage = txtWhatsAppMessage.Text
            End If
            lo_WhatsApp.SendWhatsApp(ws_WhatsAppMobile, ws_WhatsAppMessage)
            ' Close runs only after SendWhatsApp returns without throwing; on failure the form
            ' stays open for another try.
            Me.Close()
            lo_WhatsApp = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub wp_Send_CustomerWhatsApp()
        Me.Cursor = Cursors.WaitCursor
        Dim lo_WhatsApp As New clsApp.Utility.WhatsApp
        Try
            If txtNote.Text <> "" Then
                ' Builds the same composed text as the employee path, with a blank line before the
                ' note.
                ws_WhatsAppMessage = txtWhatsAppMessage.Text & vbNewLine & vbNewLine & "Note: " & txtNote.Text
            Else
                ws_WhatsAppMessage = txtWhatsAppMessage.Text
            End If
            lo_WhatsApp.SendWhatsApp(ws_WhatsAppMobile, ws_WhatsAppMessage)
            ' As in the employee path, the form closes only when the send call returns normally.
            Me.Close()
            lo_WhatsApp = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
