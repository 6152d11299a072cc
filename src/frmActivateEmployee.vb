' Lists the employees whose active flag is off in a checked list box and lets the user switch the
' checked ones back on. The Load handler fills the list through wp_Fill. Save, from the toolbar or
' Ctrl+S, runs wf_IsValid first, and only if it passes does wp_save ask for an activation key,
' check it through og_License and update each checked employee. The list box's DataSource table is
' shared state: wp_save reads employee IDs back from it by checked index, so list order must keep
' matching table row order between filling and saving.
Option Explicit On
Public Class frmActivateEmployee

#Region "Declaration"

#End Region

#Region " --- Toolbar save/Close ---"

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        'Name : tsbSave_Click
        'Description : Sub Procedure called when clicking Save
        'Inputs : sender and e
        'Created Date 13-06-2016
        Try
            ' Any exception raised during validation or saving ends here as a message box, and the
            ' form stays open.
            wp_SaveValidation()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub wp_SaveValidation()
        'Name : wp_SaveValidation
        'Description : Sub Procedure called when clicking Save
        'Created Date 13-06-2016
        Try
            ' wf_IsValid is declared without a return type, so CBool converts its Object result to
            ' a Boolean before the test.
            If CBool(wf_IsValid()) Then
                wp_save()
                Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub
    Private Sub wp_save()
        'Name : wp_Save
        'Description :Saving user activation key
        Dim strSQL As String
        Dim empIds As Long
        Dim licenseKey As String
        Dim dt As New DataTable
        Dim dr As DataRow
        ' The list was bound to this same table in wp_Fill, so item N of the list is row N of the
        ' table.
        dt = CType(clbEmployee.DataSource, DataTable)
        licenseKey = InputBox("Enter your User Activation Key", "User Activation Key", "")
        ' An empty answer skips the key check, shows a message and updates nothing. InputBox also
        ' returns an empty string on Cancel, so Cancel takes this path too.
        If licenseKey <> "" Then
            ' The checked employees are updated only when this call returns True.
            If og_License.RevokeUserActivationKey(licenseKey) = True Then
                ' For example, checked indices 0 and 2 read empID from table rows 0 and 2 and run
                ' one UPDATE statement for each.
                For Each index As Long In clbEmployee.CheckedIndices
                    empIds = CType(dt.Rows(CInt(index))("empID"), Long)
                    'if user entered valid key update db else invalid message
                    strSQL = "UPDATE Employee set empIsActive = " & ClsValueParser.BooleanValue(True) & " WHERE empID =  " & empIds
                    clsDataStore.Access.UpdateStatement(strSQL)
                Next
                ' Disabling Save also blocks the Ctrl+S path in the KeyDown handler, which tests
                ' tsbSave.Enabled.
                tsbSave.Enabled = False
                MsgBox("Selected employees activated successfully ", MsgBoxStyle.Information, "QuotationTracker")
            Else
                MsgBox("Invalid User Activation Key" & vbCrLf & "Contact Galbetia for more details", MsgBoxStyle.Critical, "QuotationTracker")
            End If
        Else
            MsgBox("Please enter valid User Activation Key and try again" & vbCrLf & "Contact Galbetia for more details", MsgBoxStyle.Critical, "QuotationTracker")
        End If
    End Sub
    ''' <summary>
    ''' Returns False when nothing is checked, or when activating the checked employees would push
    ''' the active count past og_License.NoOfUsers. For a license type other than 1 it returns True
    ''' when the count fits.
    ''' </summary>
    Private Function wf_IsValid()
        '********************************************************************
        '* Name           : wf_IsValid 
        '* Pupose         : To check the validity 
        '* Arguments      : 
        '*                : 
        '* Output         : Boolean
        '* Modified date  : 13/06/2016 
        '********************************************************************
        Dim lngNoOfUsers, lngTotalTrackerUsers As Integer
        Dim strSQL As String
        Dim strMessage() As String
        lngNoOfUsers = 0
        lngTotalTrackerUsers = 0
        'if no employees are selected from list
        If clbEmployee.CheckedItems.Count = 0 Then
            MsgBox("Please select the employee to activate from the list.", MsgBoxStyle.Critical, "QuotationTracker")
            wf_IsValid = False
            Exit Function
        End If

        'Validation for users
        If Not lg_LicenseType = 1 Then

            strSQL = String.Empty
            ' Counts the employees that are already active, to add to the ones about to be
            ' activated.
            strSQL = "SELECT COUNT(empID) FROM Employee WHERE empIsActive = " & ClsValueParser.BooleanValue(True)
            lngTotalTrackerUsers = CInt(clsDataStore.Access.GetSingleValue(strSQL))
            lngNoOfUsers = CInt(og_License.NoOfUsers)

            ' Worked case: 10 licensed users, 8 already active and 3 checked gives 10 < 11, so the
            ' message asks for 10 - 8 = 2 users and the function returns False. With 2 checked, 10
            ' < 10 is false, so it returns True.
            If lngNoOfUsers < (lngTotalTrackerUsers + clbEmployee.CheckedItems.Count) Then
                ReDim strMessage(4)
                strMessage(0) = "You have reached the maximum limit of "
                strMessage(1) = CStr(lngNoOfUsers)
                strMessage(2) = " user license." & vbCrLf & "Kindly select "
                strMessage(3) = CStr(lngNoOfUsers - lngTotalTrackerUsers)
                strMessage(4) = " users and try again." & vbCrLf & _
                         "To buy additional user license kindly contact Galbetia.com"
                MsgBox(String.Concat(strMessage), MsgBoxStyle.Critical, "QuotationTracker")
                wf_IsValid = False
                Exit Function
            Else
                wf_IsValid = True
                Exit Function
            End If

        Else

        End If

    End Function
    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
        'Name : tsbClose_Click
        'Description : Sub Procedure called when clicking Close
        'Inputs : sender and e
        'Created Date 13-06-2016
        Try
            wp_Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub wp_Close()
        Try
            'Name : wp_Close
            'Description : Sub Procedure called when clicking Close
            'Created Date 13-06-2016
            Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub wp_Fill()
        'Name : wp_Fill
        'Description : to fill all the grid to list box
        'Created Date 13-06-2016
        Const _
       strEmp As String = "empName", _
       strEmpID As String = "empID"
        Dim strSQL As String
        Dim dt As New DataTable
        Try
            ' Loads only inactive employees, ordered by name, so every entry is a candidate for
            ' activation.
            strSQL = "SELECT empID,empName FROM Employee " & " WHERE " & " empIsActive = " & ClsValueParser.BooleanValue(False) & _
                    "" & " ORDER BY empName"
            clsDataStore.Access.FillStatement(strSQL, dt)
            ' Binding the table here is what lets wp_save map checked indices back to table rows.
            clbEmployee.DataSource = dt
            clbEmployee.DisplayMember = strEmp
            clbEmployee.ValueMember = strEmpID
            If clbEmployee.Items.Count > 0 Then
                ' Clears the default highlighted item; this does not affect which items are
                ' checked.
                clbEmployee.SelectedIndex = -1
            End If

        Catch ex As Exception
            ' If the fill fails, the message is shown and the list stays unbound.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            strSQL = Nothing
        End Try
    End Sub
    Private Sub frmActivateEmployee_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        'Name : frmActivateEmployee_KeyDown
        'Description : Sub Procedure called to capture the Keys
        'Inputs : sender and e
        'Created Date 13-06-2016
        Try
            Dim lngValue As Long
            ' Escape asks for confirmation and closes the form only on Yes.
            If e.KeyValue = Keys.Escape Then
                lngValue = CLng(MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker"))
                If lngValue = MsgBoxResult.Yes Then   'yes
                    wp_Close()
                End If
            End If
            If e.Control Then
                Select Case e.KeyData
                    Case Keys.Control Or Keys.S

                        ' Ctrl+S runs the same validation and save as the toolbar button, but only
                        ' while that button is both enabled and visible.
                        If tsbSave.Enabled And Not tsbSave.Visible = False Then
                            wp_SaveValidation()
                        End If
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub frmActivateEmployee_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Name : frmActivateEmployee_Load()
        'Created On: 13-06-2016
        'Purpose : all list of deactivated employee listed on form
        'Arguments: sender,e

        Cursor = Cursors.WaitCursor
        Try
            ' wp_Fill catches its own errors, so the cursor is always restored to the arrow
            ' afterwards.
            Call wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
#End Region

#Region " --- Close ---"
    Private Sub frmActivateEmployee_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        'Name : frmActivateEmployee_Resize()
        'Created On: 13-06-2016
        'Purpose : windows in left corner change the form
        'Arguments: sender,e
        Cursor = Cursors.WaitCursor
        Try
            ' Both branches leave the caption as "Activate Employee", whatever the window state.
            If Me.WindowState = FormWindowState.Minimized Or Me.WindowState = FormWindowState.Normal Then
                Me.Text = "Activate Employee"
            Else
                Me.Text = ""
                Me.Text = "Activate Employee"
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
    Public Sub New()
        MyBase.New()

        InitializeComponent()
        ' The renderer is assigned after InitializeComponent because tsCancelDC is created inside
        ' that call.
        tsCancelDC.Renderer = New ClsToolbarRenderer()
    End Sub
#End Region

End Class
