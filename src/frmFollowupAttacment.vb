' Lets a user pick one file, check it against a size limit in MB, and record it against an
' enquiry, either as an ordinary attachment or, when IsFTP is set, through the FTP attachment
' store. Before the form is used, the caller supplies the enquiry id, the shared attachment
' DataTable, the IsFTP flag and the matching control-panel object through the properties. Browsing
' fills txtFileName and wd_FileSize. Saving checks the table for a duplicate name, adds a row,
' inserts the database record inside a transaction, copies the file, then commits and closes. On
' Load the form applies rights, fills the type list, and sets the layout and remark limit for the
' current edition.
Imports QuotationTracker.ObjectForm
Public Class frmFollowupAttacment
    Implements ITransaction

#Region " Member "
    ''' <summary>
    ''' Enquiry id that goes into each saved row, each INSERT and the file copy call; pEnquiryID and
    ''' StaticID both read and write this one field.
    ''' </summary>
    Private wl_enqId As Long
    ''' <summary>
    ''' Caller-owned table of attachment rows; wp_Save searches it for duplicates and adds the new
    ''' row to it, so it must be set before saving.
    ''' </summary>
    Private dt_FollowUpAttachment As DataTable
    ''' <summary>
    ''' Full source path of the file being saved, set by wp_Save just before the copy so that
    ''' wp_Attachment can read it.
    ''' </summary>
    Private ws_FileFrom As String
    ''' <summary>
    ''' Chooses between the Attachment object with the EnquiryAttachment table and the AttachmentS
    ''' object with the EnquiryFTP table, both when browsing and when saving.
    ''' </summary>
    Private wb_IsFTP As Boolean
    Private wb_EnableAttachment As Boolean
    Private ws_AttachmentPath As String
    ''' <summary>
    ''' Only the object that matches wb_IsFTP is read: its pFileSize is the size limit in MB, and
    ''' its AddFile copies the file.
    ''' </summary>
    Private wo_cpAttachment As clsControlPanel.Attachment
    Private wo_cpAttachmentS As clsControlPanel.AttachmentS
    ''' <summary>
    ''' Size in MB of the last file the browse button accepted, stored in the new row; a rejected
    ''' browse leaves both this and txtFileName unchanged.
    ''' </summary>
    Private wd_FileSize As Double


#End Region


#Region " Property "

    '-----------------------------------------------
    ' Purpose:Holds Enquiry ID
    '
    '-----------------------------------------------
    Public Property pEnquiryID() As Long
        Get
            pEnquiryID = wl_enqId
        End Get
        Set(ByVal value As Long)
            wl_enqId = value
        End Set
    End Property

    ''' <summary>
    ''' Second name for the enquiry id; setting either this or pEnquiryID changes the same field.
    ''' </summary>
    Public Property StaticID() As Long
        Get
            StaticID = wl_enqId
        End Get
        Set(ByVal value As Long)
            wl_enqId = value
        End Set
    End Property

    Public Property dt_FollowUpEnqAttachment() As DataTable
        Get
            dt_FollowUpEnqAttachment = dt_FollowUpAttachment
        End Get
        Set(ByVal value As DataTable)
            dt_FollowUpAttachment = value
        End Set
    End Property

    ''' <summary>
    ''' Must be set before browsing, because the size check in btnOpenDialogBox_Click already reads
    ''' it.
    ''' </summary>
    Public Property IsFTP() As Boolean
        Get
            IsFTP = wb_IsFTP
        End Get
        Set(ByVal value As Boolean)
            wb_IsFTP = value
        End Set
    End Property

    Public Property pCpAttachment() As clsControlPanel.Attachment
        Get
            pCpAttachment = wo_cpAttachment
        End Get
        Set(ByVal value As clsControlPanel.Attachment)
            wo_cpAttachment = value
        End Set
    End Property

    Public Property pCpAttachmentS() As clsControlPanel.AttachmentS
        Get
            pCpAttachmentS = wo_cpAttachmentS
        End Get
        Set(ByVal value As clsControlPanel.AttachmentS)
            wo_cpAttachmentS = value
        End Set
    End Property

#End Region

#Region " Public "

    ''' <summary>
    ''' Only the file name is required; the attachment type may stay empty. If an exception occurs,
    ''' the function returns the Boolean default, False.
    ''' </summary>
    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Try
            If Trim(txtFileName.Text) = "" Then
                wf_Isvalid = False
                errProvider.SetError(txtFileName, "Please Browse FileName To Attach.")
                txtFileName.Focus()
                Return False
            Else
                errProvider.SetError(txtFileName, "")
                Return True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Function

    Public Sub wp_Add() Implements ITransaction.wp_Add
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Public Sub wp_Clear() Implements ITransaction.wp_Clear

    End Sub

    Public Sub wp_Delete() Implements ITransaction.wp_Delete
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Public Sub wp_Edit() Implements ITransaction.wp_Edit
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Lists the active usrChild rows under a fixed parent id, sorted by name, with usrcName shown
    ''' and usrcID as the value.
    ''' </summary>
    Public Sub wp_Fill() Implements ITransaction.wp_Fill
        Try
            Dim Sqlstring As String
            Sqlstring = " SELECT usrcID,usrcName FROM usrChild WHERE usrpID =" & 13 & "" & _
                        " AND usrcIsActive = " & clsValueParser.BooleanValue(True) & " ORDER BY usrcName"
            cboAttachmentType.DataSource = clsDataStore.Access.FillStatement(Sqlstring)
            cboAttachmentType.DisplayMember = "usrcName"
            cboAttachmentType.ValueMember = "usrcID"
            ' Setting index 0 and then -1 leaves the combo with no selection, so SelectedValue is
            ' Nothing and wp_Save stores type 0 unless the user picks one.
            If cboAttachmentType.Items.Count > 0 Then
                cboAttachmentType.SelectedIndex = 0
                cboAttachmentType.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub


    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub frmFollowupAttacment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Dim wl_Action As Long
            ' 27 is the Escape key code; the form closes only after the user confirms.
            If e.KeyValue = 27 Then
                wl_Action = MsgBox("Do you wish to close the window ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "QuotationTracker")
                If wl_Action = MsgBoxResult.Yes Then
                    wp_Close()
                End If
            End If


            ' Ctrl+S saves only when the Save button is both enabled and visible, so it follows
            ' the same rules as the button.
            If e.Control Then
                Select Case e.KeyData
                    Case (Keys.S Or Keys.Control)
                        If btnSave.Enabled And btnSave.Visible Then
                            wp_Save()
                        End If
                End Select
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Divides the byte length by 1048576 (1024 × 1024) and rounds to four places: 1,500,000 bytes
    ''' gives 1.430511… and returns 1.4305. If the file can't be read, the message is shown and the
    ''' function returns 0.
    ''' </summary>
    Private Function wf_GetFileSizeInMB(ByVal filename As String) As Decimal
        Try
            Dim fileInfo As New System.IO.FileInfo(filename)
            Dim size As New Decimal(fileInfo.Length)
            size = Decimal.Divide(size, 1048576)
            size = Math.Round(size, 4)
            wf_GetFileSizeInMB = (size)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Function

#End Region

#Region " Private "

    ''' <summary>
    ''' The edition is applied to the layout before the remark limit is set, and wp_SetRemarkLength
    ''' also writes the first counter text.
    ''' </summary>
    Private Sub frmFollowupAttacment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Cursor = Cursors.WaitCursor
            wp_CheckRightsOnLoad()
            wp_Fill()
            wp_SetEdition()
            wp_SetRemarkLength()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Cursor = Cursors.Arrow
        End Try
    End Sub

    Private Sub wp_SetRemarkLength()
        Cursor = Cursors.WaitCursor
        Try

            ' Edition 6 and any edition not listed set no limit here, so the MaxLength from the
            ' designer stays in force.
            Select Case lg_Edition
                Case Is = 4 '-Select
                    txtAttachRemarks.MaxLength = 250
                Case Is = 5 '-Current
                    txtAttachRemarks.MaxLength = 1000
                Case Is = 6 '-Standard
                Case Is = 7 '-Extended
                    txtAttachRemarks.MaxLength = 500
                Case Else

            End Select
            ' Shows typed length against the limit, for example "0/250" when the Select edition
            ' opens an empty box.
            lblNotesCount.Text = txtAttachRemarks.Text.Length & "/" & txtAttachRemarks.MaxLength
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub


    Private Sub wp_SetEdition()
        Try
            ' In the Extended edition the type controls are hidden, so SelectedValue stays Nothing
            ' and every save stores type 0. The remaining controls move up and the form is
            ' shortened to close the gap.
            Select Case lg_Edition
                Case Is = 7   '-Extended
                    lblAttcombo.Visible = False
                    cboAttachmentType.Visible = False
                    btnAddLinkType.Visible = False
                    btnRefreshLinkType.Visible = False


                    Label7.Location = New System.Drawing.Point(19, 111)
                    txtFileName.Location = New System.Drawing.Point(125, 103)
                    btnOpenDialogBox.Location = New System.Drawing.Point(375, 107)
                    lblRemarks.Location = New System.Drawing.Point(19, 142)
                    txtAttachRemarks.Location = New System.Drawing.Point(125, 132)
                    lblNotesCount.Location = New System.Drawing.Point(122, 280)
                    Me.Height = 369
                Case Else
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub


    Private Sub frmFollowupAttacment_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            wl_enqId = Nothing

            ' Clears the shared reference to this form so that nothing uses a closed instance.
            ObjFrmFollowupAttachment = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnOpenDialogBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenDialogBox.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ofd As OpenFileDialog
        Dim ws_FilePath As String
        Dim wcs_Info, ftp_msg As String
        Try
            ofd = New OpenFileDialog

            ofd.Filter = "All files(*.*)|*.*"
            ' The dialog result is not checked; a cancelled dialog leaves FileName empty, and the
            ' test below treats that as no choice.
            ofd.ShowDialog()

            wcs_Info = ""
            ftp_msg = ""
            ws_FilePath = ofd.FileName.ToString()
            ' The size is measured once and then compared with the limit of whichever store IsFTP
            ' selects.
            If ws_FilePath <> "" Then
                Dim wd_NewFileSize As Double = Convert.ToDouble(wf_GetFileSizeInMB(ws_FilePath)) 'check file size



                If wb_IsFTP = False Then
                    wcs_Info = "Cannot Attach File." & vbNewLine & _
                    "Your selected file has exceeded the maximum limit of " & wo_cpAttachment.pFileSize & " MB." & vbNewLine & _
                    "For more details contact your system admin or Galbetia."
                    ' Only a size strictly above the limit is refused: with a limit of 5, a file
                    ' of 5.0000 MB is accepted and one of 5.0001 MB is not.
                    If wd_NewFileSize > wo_cpAttachment.pFileSize Then
                        MsgBox(wcs_Info, MsgBoxStyle.Critical, "QuotationTracker")
                    Else
                        wd_FileSize = wd_NewFileSize
                        txtFileName.Text = ws_FilePath

                    End If


                Else

                    ftp_msg = "Cannot Attach File." & vbNewLine & _
                    "Your selected file has exceeded the maximum limit of " & wo_cpAttachmentS.pFileSize & " MB." & vbNewLine & _
                    "For more details contact your system admin or Galbetia."
                    If wd_NewFileSize > wo_cpAttachmentS.pFileSize Then
                        MsgBox(ftp_msg, MsgBoxStyle.Critical, "QuotationTracker")
                    Else
                        wd_FileSize = wd_NewFileSize
                        txtFileName.Text = ws_FilePath

                    End If

                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cboAttachmentType_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAttachmentType.SelectionChangeCommitted
        Try
            errProvider.SetError(cboAttachmentType, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub txtFileName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFileName.TextChanged
        Try
            errProvider.SetError(txtFileName, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' The new type is added in the parameter form, so this form closes first. The parameter form
    ''' is then opened or brought forward with AttachmentType preselected.
    ''' </summary>
    Private Sub btnAddLinkType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddLinkType.Click
        Try
            If System.Windows.Forms.MessageBox.Show("This will close the current form?", _
            "About to Close", System.Windows.Forms.MessageBoxButtons.OKCancel, _
            System.Windows.Forms.MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.OK Then
                Me.Close()
                If IsNothing(ObjFrmParameter) Then
                    ObjFrmParameter = New frmParameter
                    ObjFrmParameter.MdiParent = ow_Main
                    ObjFrmParameter.Show()
                    ObjFrmParameter.cboParaType.SelectedValue = eUsrParent.AttachmentType
                    ObjFrmParameter.TxtParameterName.Focus()
                Else
                    ObjFrmParameter.Focus()
                    ObjFrmParameter.cboParaType.SelectedValue = eUsrParent.AttachmentType
                    ObjFrmParameter.TxtParameterName.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    Private Sub btnRefreshLinkType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshLinkType.Click
        Try
            ' Reloads the type list, for example after a type was added in the parameter form.
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Try
            wp_Close()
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

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Save()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Both callers wrap this method in a Try, so errors thrown before its own Try, such as a
    ''' missing table at NewRow, are reported by them.
    ''' </summary>
    Private Sub wp_Save()
        Dim dr() As DataRow = Nothing
        Dim dr_Row As DataRow = dt_FollowUpAttachment.NewRow()
        Dim intContent As Integer
        Dim l_AttachmentID As Long
        Dim al_FTPID As Long
        Dim ws_FileName As String
        ' Slashes become backslashes, and the last piece is the bare file name used in the
        ' duplicate filter and the INSERT. For C:\docs\a.pdf, arrPath holds three items and
        ' intContent is 2.
        Dim arrPath As String() = Split(txtFileName.Text.Replace("/", "\"), "\")
        intContent = arrPath.GetUpperBound(0)
        Dim ob_Transaction As New clsDataStore.Access.Transaction
        Me.Cursor = Cursors.WaitCursor

        Try
            If wf_Isvalid() = True Then
                ws_FileName = System.IO.Path.GetFileName(txtFileName.Text)
                ' The duplicate check runs only when the table has rows, and it ignores rows
                ' flagged IsDeleted; the name column it checks depends on wb_IsFTP.
                If dt_FollowUpAttachment.Rows.Count > 0 Then
                    If wb_IsFTP = False Then
                        ' Quotes are doubled so that a name such as O'Neil.pdf forms a valid
                        ' filter literal.
                        dr = dt_FollowUpAttachment.Select("eafilename = '" & arrPath(intContent).Replace("'", "''") & "' And IsDeleted=False")
                    Else
                        dr = dt_FollowUpAttachment.Select("effilename = '" & arrPath(intContent).Replace("'", "''") & "' And IsDeleted=False")
                    End If
                    If dr.Length > 0 Then
                        MsgBox(txtFileName.Text & " is already added.", MsgBoxStyle.Information, "QuotationTracker")
                        Cursor = Cursors.Arrow
                        Exit Sub
                    End If

                End If
                If wb_IsFTP = False Then
                    dr_Row("eaFileName") = ws_FileName
                    dr_Row("eaDate") = dtpAttchement.Value.Date
                    ' With no type selected, the row stores type 0 and an empty "Document Type",
                    ' and the INSERT later writes that 0.
                    If IsNothing(cboAttachmentType.SelectedValue) Then
                        dr_Row("eaType_UsrcID") = 0
                        dr_Row("Document Type") = ""
                    Else

                        dr_Row("eaType_UsrcID") = cboAttachmentType.SelectedValue
                        dr_Row("Document Type") = cboAttachmentType.Text
                    End If

                    ' The row keeps the notes as typed. Quotes are doubled only in the INSERT
                    ' below, where the notes are concatenated as a string literal.
                    dr_Row("eaRemarks") = IIf(IsDBNull(Trim(txtAttachRemarks.Text)), "", Trim(txtAttachRemarks.Text))
                    dr_Row("eaFileSize") = wd_FileSize
                    dr_Row("enqID") = wl_enqId
                Else
                    dr_Row("efFileName") = ws_FileName
                    dr_Row("efDate") = dtpAttchement.Value.Date
                    If IsNothing(cboAttachmentType.SelectedValue) Then
                        dr_Row("efType_UsrcID") = 0
                        dr_Row("Document Type") = ""
                    Else
                        dr_Row("efType_UsrcID") = cboAttachmentType.SelectedValue
                        dr_Row("Document Type") = cboAttachmentType.Text
                    End If
                    dr_Row("efRemarks") = IIf(IsDBNull(Trim(txtAttachRemarks.Text)), "", Trim(txtAttachRemarks.Text))
                    dr_Row("efFileSize") = wd_FileSize
                    dr_Row("enqID") = wl_enqId
                End If

                ' The row joins the caller's table before any database work, and the Catch below
                ' removes it again if a later step fails.
                dt_FollowUpAttachment.Rows.Add(dr_Row)
                If wb_IsFTP = False Then
                    If Not IsDBNull(dr_Row("eafilename")) Then
                        ws_FileFrom = txtFileName.Text.ToString
                        ' The file copy runs between the INSERT and the commit, and wp_Attachment
                        ' rethrows on failure, so a failed copy rolls back the INSERT and removes
                        ' the row.
                        ob_Transaction.BeginTransaction()
                        l_AttachmentID = ob_Transaction.InsertStatement( _
                        "INSERT INTO EnquiryAttachment(enqID,eaFileName,eaDate,eaType_usrcID,eaRemarks, eaFileSize)" _
                        & " VALUES (" & wl_enqId & ",'" & arrPath(intContent).Replace("'", "''") & "','" & Format(dr_Row("eadate"), "yyyy-MM-dd") & "'," & dr_Row("eatype_usrcid") & ",'" & CStr(dr_Row("eaRemarks")).Replace("'", "''") & "'," & dr_Row("eaFileSize") & ")")
                        ' The id the INSERT returns is stored back on the in-memory row so that it
                        ' matches the database record.
                        dr_Row("eaID") = l_AttachmentID
                        wp_Attachment()
                        ob_Transaction.CommitTransaction()
                    End If
                Else
                    If wb_IsFTP = True Then
                        If Not IsDBNull(dr_Row("effilename")) Then
                            ws_FileFrom = txtFileName.Text.ToString

                            ob_Transaction.BeginTransaction()
                            ' FTP branch: the same sequence runs against EnquiryFTP and the ef
                            ' columns, and wp_Attachment_S copies the file.
                            al_FTPID = ob_Transaction.InsertStatement( _
                            "INSERT INTO EnquiryFTP(enqID,efFileName,efDate,efType_usrcID,efRemarks,efFilesize)" _
                            & " VALUES (" & wl_enqId & ",'" & arrPath(intContent).Replace("'", "''") & "','" & Format(dr_Row("efdate"), "yyyy-MM-dd") & "'," & dr_Row("eftype_usrcid") & ",'" & CStr(dr_Row("efRemarks")).Replace("'", "''") & "'," & dr_Row("efFileSize") & ")")
                            dr_Row("efID") = al_FTPID
                            wp_Attachment_S(ws_FileFrom)
                            ob_Transaction.CommitTransaction()

                        End If
                    End If

                End If
                MsgBox("Attachment Saved", MsgBoxStyle.Information, "QuotationTracker")

                dr = Nothing
                dr_Row = Nothing
                ' Closing here ends the dialog, so each save records exactly one file.
                Me.Close()


            End If
        Catch ex As Exception
            ' Rolling back the database and removing the row keep the table and the database
            ' matching after any failure.
            ob_Transaction.RollbackTransaction()
            If dr_Row IsNot Nothing AndAlso dr_Row.RowState <> DataRowState.Detached Then
                dt_FollowUpAttachment.Rows.Remove(dr_Row)
            End If
            ' Error number 5 gets a settings message and closes the form; any other error shows
            ' its own text and leaves the form open for another try.
            If Err.Number = 5 Then
                MsgBox("Please Check Attachment's Setting", MsgBoxStyle.Critical, "QuotationTracker")
                Close()
            Else
                MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            End If
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Copies ws_FileFrom through the non-FTP attachment object under the Lead module for this
    ''' enquiry. It shows the message and then rethrows so that wp_Save rolls back.
    ''' </summary>
    Private Sub wp_Attachment()
        Try
            wo_cpAttachment.AddFile(ws_FileFrom, clsControlPanel.Attachment.eAttachmentModule.Lead, wl_enqId)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Reads prCanView for the logged-in profile and a fixed module id; that flag alone decides
    ''' whether the add-type button is enabled.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            Dim wb_CanView As Boolean
            Dim ws_SQlstr As String = "SELECT prCanView FROM ProfileRights WHERE modID = " & 1 & " AND profID = " & gl_ProfileID
            wb_CanView = clsDataStore.Access.GetSingleValue(ws_SQlstr)
            If wb_CanView = True Then
                btnAddLinkType.Enabled = True
            Else
                btnAddLinkType.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Paints the form and the toolbar with the shared gc_BackColor.
    ''' </summary>
    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = gc_BackColor
            TlStrip.BackColor = gc_BackColor
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Copies FileName through the FTP attachment object for this enquiry. A UriFormatException is
    ''' rethrown without a message, IO and web errors are shown and then rethrown, and other errors
    ''' pass straight up; in every case wp_Save's Catch rolls back.
    ''' </summary>
    Private Sub wp_Attachment_S(ByVal FileName As String)
        Try
            wo_cpAttachmentS.AddFile(FileName, clsControlPanel.AttachmentS.eAttachmentModule.Lead, wl_enqId)
        Catch ex As UriFormatException
            Throw ex
        Catch ex As System.IO.IOException
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Throw ex
        Catch ex As System.Net.WebException
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Throw ex
        Finally

        End Try
    End Sub

#End Region

#Region " Constructor "

    Public Sub New()
        InitializeComponent()
        ' The custom renderer can be set only after InitializeComponent has created TlStrip.
        TlStrip.Renderer = New ClsToolbarRenderer

    End Sub

#End Region

    ''' <summary>
    ''' Keeps the length/limit counter current as the user types, in the same format
    ''' wp_SetRemarkLength writes on Load.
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
