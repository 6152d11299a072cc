' Lets the user pick a local file, type and remarks, and adds them as one row to either the
' enquiry attachment table or the FTP table that the calling code assigned. The caller sets IsFTP,
' the two tables and the matching size-limit object before showing the form. Load fills the type
' list, sets the remark limit and rearranges controls per edition. Browsing checks the file size
' against the limit and fills the path. OK, or Ctrl+O, validates the path, rejects a duplicate
' live file name and appends the row into the shared table before closing.
Imports System.IO

Public Class frmEnqAttachment
    Implements IMaster

#Region "Declaration"
    ''' <summary>
    ''' Chooses the target for the whole form: False uses odt_EnqAttachment and wo_cpAttachment,
    ''' True uses odt_EnqFTP and wo_cpAttachmentS.
    ''' </summary>
    Private wb_IsFTP As Boolean
    ''' <summary>
    ''' wp_OK adds a row only while this is 0; with any other value OK does nothing.
    ''' </summary>
    Private wl_StaticID As Long
    ''' <summary>
    ''' Size in megabytes of the last browsed file, rounded to four places, copied into the new
    ''' row's file size column.
    ''' </summary>
    Private wd_FileSize As Double
    ''' <summary>
    ''' The row is added to whatever table object the caller assigns, so the caller sees it after
    ''' the form closes. Its columns must include eaFileName, eaFilePath, eaDate, eaFileSize,
    ''' eaType_UsrcID, Document Type, eaRemarks and IsDeleted.
    ''' </summary>
    Private odt_EnqAttachment As New DataTable
    ''' <summary>
    ''' Same role for FTP entries, with ef-prefixed columns plus Document Type and IsDeleted.
    ''' </summary>
    Private odt_EnqFTP As New DataTable
    ''' <summary>
    ''' Supplies pFileSize, the megabyte limit for non-FTP files; it must be set before browsing
    ''' when IsFTP is False.
    ''' </summary>
    Private wo_cpAttachment As clsControlPanel.Attachment
    ''' <summary>
    ''' Supplies the megabyte limit for FTP files; it must be set before browsing when IsFTP is
    ''' True.
    ''' </summary>
    Private wo_cpAttachmentS As clsControlPanel.AttachmentS
#End Region
#Region "property"
    Public Property StaticID() As Long
        Get
            Return wl_StaticID
        End Get
        Set(ByVal Value As Long)
            wl_StaticID = Value
        End Set
    End Property
    Public Property EnquiryAttachment() As DataTable
        Get
            Return odt_EnqAttachment
        End Get
        Set(ByVal Value As DataTable)
            odt_EnqAttachment = Value
        End Set
    End Property

    Public Property EnquiryFTP() As DataTable
        Get
            Return odt_EnqFTP
        End Get
        Set(ByVal Value As DataTable)
            odt_EnqFTP = Value
        End Set
    End Property

    Public Property IsFTP() As Boolean
        Get
            Return wb_IsFTP
        End Get
        Set(ByVal Value As Boolean)
            wb_IsFTP = Value
        End Set
    End Property
    Public Property pCpAttachment() As clsControlPanel.Attachment
        Get
            Return wo_cpAttachment
        End Get
        Set(ByVal Value As clsControlPanel.Attachment)
            wo_cpAttachment = Value
        End Set
    End Property
    Public Property pCpAttachmentS() As clsControlPanel.AttachmentS
        Get
            Return wo_cpAttachmentS
        End Get
        Set(ByVal Value As clsControlPanel.AttachmentS)
            wo_cpAttachmentS = Value
        End Set
    End Property
#End Region
#Region "Interface implemetation"
    ''' <summary>
    ''' Starts as True and turns False only for a blank or whitespace-only path. It then flags the
    ''' path box and moves focus to the browse button. A valid path clears the flag.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        Try
            wf_Isvalid = True
            If Trim(txtFileName.Text) = "" Then
                wf_Isvalid = False
                epEnqAtt.SetError(txtFileName, "Please browse the file to attach")
                btnOpenDialogBox.Focus()
            Else
                epEnqAtt.SetError(txtFileName, "")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Function

    ''' <summary>
    ''' Builds a row for the table chosen by wb_IsFTP. Before filling it, it looks for a row with
    ''' the same bare file name that is not marked deleted. If one exists, a message is shown and
    ''' the form stays open.
    ''' </summary>
    Private Sub wp_Add() Implements IMaster.wp_Add
        'Dont change this routine weather dt is blank or dt has rows. 
        Dim dt_NewEnqAtt As DataRow = odt_EnqAttachment.NewRow
        Dim dr_ExisingEnq As DataRow()
        Try
            If wb_IsFTP = False Then
                Dim ls_FileName As String = Path.GetFileName(txtFileName.Text)
                If odt_EnqAttachment.Rows.Count > 0 Then
                    ' Single quotes are doubled for the filter syntax, so O'Brien.pdf becomes
                    ' 'O''Brien.pdf'. Rows with IsDeleted = TRUE are ignored, so a removed file
                    ' can be attached again.
                    dr_ExisingEnq = odt_EnqAttachment.Select("eafileName = '" & ls_FileName.Replace("'", "''") & "' AND IsDeleted = FALSE")
                    If dr_ExisingEnq.Length > 0 Then
                        MsgBox(txtFileName.Text & " is already added.", MsgBoxStyle.Information, "QuotationTracker")
                        Exit Sub
                    End If
                End If

                dt_NewEnqAtt("eaFileName") = ls_FileName
                dt_NewEnqAtt("eaFilePath") = Trim(txtFileName.Text)
                dt_NewEnqAtt("eaDate") = dtpAttchement.Value.Date
                dt_NewEnqAtt("eaFileSize") = wd_FileSize
                ' With no type chosen, which is the state wp_Fill leaves, the row gets type ID 0
                ' and an empty Document Type.
                If IsNothing(cboAttachmentType.SelectedValue) Then
                    dt_NewEnqAtt("eaType_UsrcID") = 0
                    dt_NewEnqAtt("Document Type") = ""
                Else
                    dt_NewEnqAtt("eaType_UsrcID") = cboAttachmentType.SelectedValue
                    dt_NewEnqAtt("Document Type") = cboAttachmentType.Text
                End If
                dt_NewEnqAtt("eaRemarks") = IIf(IsDBNull(Trim(txtAttachRemarks.Text)), "", Trim(txtAttachRemarks.Text))

                odt_EnqAttachment.Rows.Add(dt_NewEnqAtt)
                Me.Close()
            ElseIf wb_IsFTP = True Then
                Dim ls_FileName As String = Path.GetFileName(txtFileName.Text)
                If odt_EnqFTP.Rows.Count > 0 Then
                    ' Same duplicate rule as above, checked against the FTP table's file name
                    ' column.
                    dr_ExisingEnq = odt_EnqFTP.Select("effileName = '" & ls_FileName.Replace("'", "''") & "' AND IsDeleted = FALSE")
                    If dr_ExisingEnq.Length > 0 Then
                        MsgBox(txtFileName.Text & " is already added.", MsgBoxStyle.Information, "QuotationTracker")
                        Exit Sub
                    End If
                End If
                Dim dr_newFTP As DataRow = odt_EnqFTP.NewRow
                Dim ls_GetFileName As String = Path.GetFileName(txtFileName.Text)

                dr_newFTP("efFilePath") = Trim(txtFileName.Text)
                dr_newFTP("efFileName") = ls_GetFileName
                dr_newFTP("efDate") = dtpAttchement.Value.Date
                dr_newFTP("efRemarks") = IIf(IsDBNull(Trim(txtAttachRemarks.Text)), "", Trim(txtAttachRemarks.Text))
                dr_newFTP("efFileSize") = wd_FileSize

                If IsNothing(cboAttachmentType.SelectedValue) Then
                    dr_newFTP("efType_UsrcID") = 0
                    dr_newFTP("Document Type") = ""
                Else
                    dr_newFTP("efType_UsrcID") = cboAttachmentType.SelectedValue
                    dr_newFTP("Document Type") = cboAttachmentType.Text
                End If
                odt_EnqFTP.Rows.Add(dr_newFTP)
            End If
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            dt_NewEnqAtt = Nothing
        End Try
    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit

    End Sub

    ''' <summary>
    ''' Loads the active child values under the attachment-type parent, sorted by name, into the
    ''' type combo. The combo shows usrcName and yields usrcID.
    ''' </summary>
    Private Sub wp_Fill() Implements IMaster.wp_Fill

        Dim ls_SQL As String
        Try
            ls_SQL = " SELECT usrcID,usrcName FROM usrChild " & _
             " WHERE usrpID =" & eUsrParent.AttachmentType & _
             " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & _
             " ORDER BY usrcName"

            cboAttachmentType.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboAttachmentType.DisplayMember = "usrcName"
            cboAttachmentType.ValueMember = "usrcID"

            'default value should be blank
            If cboAttachmentType.Items.Count > 0 Then
                ' Setting the index to -1 after binding leaves nothing selected, so SelectedValue
                ' is Nothing until the user picks a type.
                cboAttachmentType.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub
#End Region
#Region "Form Events"
    ''' <summary>
    ''' Escape asks for confirmation before closing. Ctrl+O acts like the OK button, but only while
    ''' that button is enabled and visible.
    ''' </summary>
    Private Sub frmEnqAttachment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim ls_MsgResult As Long
        Try
            If e.KeyValue = Keys.Escape Then
                ls_MsgResult = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker")
                If ls_MsgResult = MsgBoxResult.Yes Then
                    wp_Close()
                End If
            End If
            If e.Control = True Then
                Select Case e.KeyData
                    ' KeyData must equal exactly O plus Control, so Ctrl+Shift+O does not match.
                    Case Keys.O Or Keys.Control
                        If btnOK.Enabled = True And btnOK.Visible = True Then wp_OK()
                        Exit Sub
                End Select
            End If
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
    Private Sub frmEnqAttachment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            wp_Fill()
            wp_SetRemarkLength()
            wp_SetEdition()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' When lg_Edition is 7, it hides the type combo, its label and its add and refresh buttons. It
    ''' then moves the file and remark controls up into the freed space and shrinks the form to 359
    ''' pixels high.
    ''' </summary>
    Private Sub wp_SetEdition()
        Try
            Select Case lg_Edition
                Case 7
                    lblAttcombo.Visible() = False
                    Me.cboAttachmentType.Visible() = False
                    Me.btnAddAtt.Visible() = False
                    btnRefreshAttType.Visible = False
                    'Dont forget to change the size of the form
                    lblFileName.Location() = New Point(19, 107)
                    txtFileName.Location() = New Point(125, 103)
                    btnOpenDialogBox.Location() = New Point(385, 107)
                    lblRemarks.Location() = New Point(19, 142)
                    txtAttachRemarks.Location() = New Point(125, 132)
                    lblNotesCount.Location() = New Point(122, 280)
                    Me.Height = 359
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Sets the remark MaxLength to 500, 250 or 1000 for lg_Edition 7, 4 or 5; other editions keep
    ''' the designer value. It then shows the starting counter, for example "0/500".
    ''' </summary>
    Private Sub wp_SetRemarkLength()
        ' This procedure is added to provide different length for remarks
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case lg_Edition
                Case 7
                    txtAttachRemarks.MaxLength = 500
                Case 4
                    txtAttachRemarks.MaxLength = 250
                Case 5
                    txtAttachRemarks.MaxLength = 1000
            End Select
            lblNotesCount.Text = txtAttachRemarks.Text.Length & "/" & txtAttachRemarks.MaxLength
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            wp_OK()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Shared by the OK button and Ctrl+O; it adds only when the path is valid and StaticID is 0.
    ''' </summary>
    Private Sub wp_OK()
        Try
            If wf_Isvalid() Then
                If wl_StaticID = 0 Then
                    wp_Add()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            wp_Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Divides the byte length by 1048576 and rounds to four places. For example, 1,500,000 bytes
    ''' gives 1.430511... and becomes 1.4305.
    ''' </summary>
    Private Function wf_GetFileSizeInMB(ByVal filename As String) As Decimal
        Dim ld_result As Decimal
        Try
            Dim File As New FileInfo(filename)
            ld_result = File.Length
            ld_result = Decimal.Divide(ld_result, 1048576)
            ld_result = Math.Round(ld_result, 4)
            Return ld_result
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Function
    Private Sub btnOpenDialogBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenDialogBox.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lFile As System.Windows.Forms.OpenFileDialog
            Try
                lFile = New System.Windows.Forms.OpenFileDialog()
                lFile.Filter = "All files(*.*)|*.*"
                lFile.ShowDialog()
                Dim ls_msg As String = ""
                Dim ls_msg_FTP As String = ""
                ' A cancelled dialog leaves FileName empty, so the block below is skipped and the
                ' path box keeps its previous text.
                Dim ls_path As String = lFile.FileName.ToString() ' get the file name
                If ls_path <> "" Then
                    wd_FileSize = Convert.ToDouble(wf_GetFileSizeInMB(ls_path))
                    If Me.wb_IsFTP = False Then
                        ls_msg = "Cannot Attach File." & vbCrLf & "Your selected file has exceeded the maximum limit of " & wo_cpAttachment.pFileSize & " MB." & vbCrLf & "For more details contact your system admin or Galbetia."
                        ' The test is strictly greater-than, so with a limit of 5 a file of 5.0000
                        ' MB is accepted and one of 5.0001 MB is rejected.
                        If wd_FileSize > wo_cpAttachment.pFileSize Then
                            MsgBox(ls_msg, MsgBoxStyle.Critical, "QuotationTracker")
                        Else
                            Me.txtFileName.Text = ls_path
                        End If
                    Else
                        ls_msg_FTP = "Cannot Attach File." & vbCrLf & "Your selected file has exceeded the maximum limit of " & wo_cpAttachmentS.pFileSize & " MB." & vbCrLf & "For more details contact your system admin or Galbetia."
                        If wd_FileSize > wo_cpAttachmentS.pFileSize Then
                            MsgBox(ls_msg_FTP, MsgBoxStyle.Critical, "QuotationTracker")
                        Else
                            Me.txtFileName.Text = ls_path
                        End If
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' After confirmation, it closes this form and either opens the shared parameter form as an MDI
    ''' child or focuses the existing one. In both cases the parameter form is preset to the
    ''' attachment-type parent so a new type can be entered there.
    ''' </summary>
    Private Sub btnAddAtt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAtt.Click
        Try
            If MessageBox.Show("This will close the current form?", "About to Close", MessageBoxButtons.OKCancel, _
                                            MessageBoxIcon.Question) = DialogResult.OK Then
                Me.Close()
                If IsNothing(ObjectForm.ObjFrmParameter) Then
                    ObjectForm.ObjFrmParameter = New frmParameter
                    ObjectForm.ObjFrmParameter.MdiParent = ow_Main
                    ObjectForm.ObjFrmParameter.Show()
                    ObjectForm.ObjFrmParameter.cboParaType.SelectedValue = eUsrParent.AttachmentType
                    ObjectForm.ObjFrmParameter.TxtParameterName.Focus()

                Else
                    ObjectForm.ObjFrmParameter.Focus()
                    ObjectForm.ObjFrmParameter.cboParaType.SelectedValue = eUsrParent.AttachmentType
                    ObjectForm.ObjFrmParameter.TxtParameterName.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Re-runs wp_Fill so types added elsewhere appear; the selection is reset to blank as on load.
    ''' </summary>
    Private Sub btnRefreshAttType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshAttType.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Fill()
            cboAttachmentType.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region
#Region "Routine"

    ''' <summary>
    ''' Applies the application-wide background colour to the form and its toolbar.
    ''' </summary>
    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = gc_BackColor
            TlStrip.BackColor = gc_BackColor
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' The toolbar renderer is assigned after InitializeComponent because TlStrip exists only once
    ''' the designer code has created it.
    ''' </summary>
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        TlStrip.Renderer = New ClsToolbarRenderer()
    End Sub

    ''' <summary>
    ''' Keeps the counter label as current length over MaxLength, for example "12/250", on every
    ''' edit.
    ''' </summary>
    Private Sub txtAttachRemarks_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAttachRemarks.TextChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            lblNotesCount.Text = txtAttachRemarks.Text.Length & "/" & txtAttachRemarks.MaxLength
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
End Class
