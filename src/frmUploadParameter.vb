Imports Microsoft.Office.Interop
Imports System.Data.OleDb

Public Class frmUploadParameter
    Implements ITransaction
    ''' <summary>
    ''' Permission flags for the add, modify and delete rights, read after wf_CheckModuleRights is
    ''' called in wp_CheckRightsOnLoad; only bw_Add is tested in this form.
    ''' </summary>
    Dim bw_Add As Boolean
    Dim bw_Modify As Boolean
    Dim bw_Delete As Boolean
    ''' <summary>
    ''' Re-applies the "Upload Parameter" title through gp_SetFormTitle every time the client area
    ''' is resized, since Load blanks Me.Text.
    ''' </summary>
    Private Sub frmUploadParameter_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            Call gp_SetFormTitle(Me, "Upload Parameter")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Keyboard shortcuts: Escape asks before closing, and Ctrl+N, Ctrl+S and Ctrl+U run the same
    ''' routine as the matching button, but only while that button is both enabled and visible, so
    ''' they obey the same rights and state rules as the toolbar.
    ''' </summary>
    Private Sub frmUploadParameter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim lglastcount As Long
        Try
            If e.KeyValue = Keys.Escape Then
                lglastcount = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker")
                ' 6 is MsgBoxResult.Yes; any other answer leaves the form open.
                If lglastcount = 6 Then 'yes
                    wp_Close()
                End If
            End If
            If e.Control Then
                Select Case e.KeyData
                    ' KeyData holds the key and its modifiers together, so Keys.N + Keys.Control
                    ' matches Ctrl+N exactly and not Ctrl+Shift+N.
                    Case Keys.N + Keys.Control
                        If btnNew.Enabled And btnNew.Visible Then
                            wp_New()
                        End If
                    Case Keys.S + Keys.Control
                        If btnSave.Enabled And btnSave.Visible Then
                            wp_Save()
                        End If
                    Case Keys.U + Keys.Control
                        If btnuploadformat.Enabled And btnuploadformat.Visible Then
                            wp_UploadFormat_Parameter()
                        End If
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub frmUploadParameter_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.ST_Bg_Icon
            Me.Cursor = Cursors.WaitCursor
            Me.Text = ""
            lbluploadingstatus.Text = ""
            ' Loads the parameter types into the combo before the rights check, which may then
            ' disable buttons.
            Call wp_Fill()
            lblWarning.Text = "Warning!!! Upload supports predefined format as prescribed by Galbetia. For more details visit www.galbetia.com OR contact support@galbetia.com"
            txtSelectFileName.Text = ""
            btnImport.Focus()
            wp_CheckRightsOnLoad()
            ' Save stays off until btnUpload_Click has read and checked a sheet; this also
            ' overrides the True that wp_CheckRightsOnLoad sets when the add right is missing.
            btnSave.Enabled = False
            wp_SetIcon()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub
    ''' <summary>
    ''' Resets the form for a fresh upload: clears the grid and file name, unlocks the combo and
    ''' re-enables Import and Upload, which a finished upload had switched off.
    ''' </summary>
    Private Sub wp_New()
        Try
            grdParameter.DataSource = Nothing
            txtSelectFileName.Text = ""
            btnImport.Enabled = True
            btnSave.Enabled = False
            btnImport.Focus()
            cboParameterType.Enabled = True
            lbluploadingstatus.ForeColor = Color.Red
            lbluploadingstatus.Text = ""
            ' SelectedIndex -1 leaves no type chosen, so wf_Isvalid will ask for one before the
            ' next save.
            If cboParameterType.Items.Count > 0 Then
                cboParameterType.SelectedIndex = -1
            End If
            errProvider.SetError(cboParameterType, "")
            errProvider.SetError(btnImport, "")
            btnUpload.Enabled = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Row count of the grid when a save starts; wp_SaveBatch compares it with the rows still left
    ''' to show progress.
    ''' </summary>
    Dim Wl_totalCount As Long
    ''' <summary>
    ''' Checks the licence and the inputs, then only starts tmruploadparam; the inserts themselves
    ''' happen in wp_SaveBatch on each timer tick.
    ''' </summary>
    Private Sub wp_Save()
        Try
            ' When lg_LicenseType is 1 uploading is refused outright and nothing is written.
            If lg_LicenseType = 1 Then
                MsgBox("Upload option is not available in Trial Edition." + vbCrLf + _
                                "Upload option would be enabled on purchase of license" + vbCrLf + _
                                "Contact Galbetia or mail us at sales@galbetia.com for more details", MsgBoxStyle.Critical, "QuotationTracker")
                btnUpload.Enabled = True
            Else
                ' wf_Isvalid needs a chosen parameter type and a file name; it returns False after
                ' marking the first missing one.
                If wf_Isvalid() = True Then
                    Wl_totalCount = grdParameter.RowCount
                    If Wl_totalCount = 0 Then
                        MsgBox("No data found", MsgBoxStyle.Exclamation, "QuotationTracker")
                        Exit Sub
                    Else
                        lbluploadingstatus.Visible = True
                        lbluploadingstatus.Text = "Uploading please wait :0/" & Wl_totalCount
                        cboParameterType.Enabled = False
                        btnNew.Enabled = False
                        ' The timer drives the upload; the combo, New, Save and Upload are locked
                        ' so the type and grid cannot change between batches.
                        tmruploadparam.Enabled = True
                        btnSave.Enabled = False
                        btnUpload.Enabled = False
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Inserts up to five grid rows per timer tick inside one transaction, then removes them from
    ''' the grid's DataSet. Example with 12 rows: the first tick leaves 7 and shows 5/12, the second
    ''' leaves 2 and shows 10/12, and the third inserts the last 2 and reports success. Spreading
    ''' the work over ticks lets the window repaint the status label between batches.
    ''' </summary>
    Private Sub wp_SaveBatch()
        Dim oTrans As New clsDataStore.Access.Transaction
        Dim rOw As DataRow
        Dim Wl_Pcount As Integer = 0
        Dim Wl_Totalrows As Long
        Dim Wl_CurrentrowsCopy As Long
        Dim Wl_ParameterId As Long
        Dim ds_Param As DataSet
        Dim Ws_Parameter As String
        Dim Wl_ERRID As Integer
        Try
            ' The grid's DataSource is the DataSet filled by wp_FillGrid, so rows removed here
            ' also disappear from the grid.
            ds_Param = grdParameter.DataSource
            ' The timer is stopped first so no further tick can start another batch while this one
            ' runs or shows a message box; it is restarted only when rows remain.
            tmruploadparam.Enabled = False
            If grdParameter.RowCount > 0 Then
                ' One transaction per batch: a failure rolls back only the current five rows, and
                ' earlier batches stay committed.
                oTrans.BeginTransaction()
                For Each rOw In ds_Param.Tables(0).Rows

                    ' A null cell is inserted as an empty name rather than skipped.
                    If IsDBNull(rOw.Item("Parameter")) Then
                        Ws_Parameter = ""
                    Else
                        Ws_Parameter = rOw.Item("Parameter")
                        Ws_Parameter = ReplaceSpecialChr(Ws_Parameter)
                        ' Values are cut to at most 50 characters after ReplaceSpecialChr has run.
                        Ws_Parameter = Mid(Ws_Parameter, 1, 50)
                    End If

                    ' Every row in the batch is attached to the parameter type chosen in the
                    ' combo, which stays locked during the upload.
                    Wl_ParameterId = cboParameterType.SelectedValue
                    Wl_ERRID = oTrans.InsertStatement(" INSERT INTO usrChild(usrpID,usrcName,usrcIsActive) " & _
                            " VALUES(" & Wl_ParameterId & ", " & _
                            "'" & Ws_Parameter & "'," & _
                            ClsValueParser.BooleanValue(True) & _
                            ")")
                    ' Marks the row just inserted as deleted; it stays in Rows until
                    ' AcceptChanges, so the index Wl_Pcount still points at the current row for
                    ' the next pass.
                    ds_Param.Tables(0).Rows(Wl_Pcount).Delete()

                    Wl_Pcount = Wl_Pcount + 1

                    ' Batch size: the loop stops after five inserts and the rest waits for the
                    ' next tick.
                    If Wl_Pcount = 5 Then
                        Exit For
                    End If
                Next
                ' AcceptChanges removes the rows marked deleted before the commit, so the
                ' remaining count below is the work still to do.
                ds_Param.AcceptChanges()
                oTrans.CommitTransaction()


                Wl_Totalrows = ds_Param.Tables(0).Rows.Count
                ' Rows done = starting total minus rows left, e.g. 12 - 7 = 5 after the first
                ' batch.
                Wl_CurrentrowsCopy = Val(Wl_totalCount) - Val(Wl_Totalrows)
                If Wl_Totalrows = 0 Then
                    lbluploadingstatus.Text = "Parameter upload sucessfully"
                Else
                    lbluploadingstatus.Text = "Uploading please wait :" & Wl_CurrentrowsCopy & "/" & Wl_totalCount
                End If

                ' Rows remain, so the timer is restarted for the next batch; otherwise the upload
                ' is finished and the form is locked until New is pressed.
                If ds_Param.Tables(0).Rows.Count > 0 Then
                    tmruploadparam.Enabled = True
                Else
                    MsgBox("Parameter upload sucessfully", MsgBoxStyle.Information, "QuotationTracker")
                    btnUpload.Enabled = False
                    grdParameter.DataSource = Nothing
                    btnSave.Enabled = False
                    btnImport.Enabled = False
                    lbluploadingstatus.Visible = True
                    lbluploadingstatus.ForeColor = Color.Black
                    btnNew.Enabled = True
                    txtSelectFileName.Enabled = False
                End If
            End If
        Catch ex As Exception
            ' On failure the batch's inserts are rolled back and RejectChanges restores the rows
            ' marked deleted, so those rows are retried by the next save. The timer stays off and
            ' Save is re-enabled.
            oTrans.RollbackTransaction()
            If ds_Param IsNot Nothing Then
                ds_Param.RejectChanges()
            End If
            btnNew.Enabled = True
            btnSave.Enabled = True
            btnUpload.Enabled = True
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Copies the QT-Parameter.xls template from the application's Uploads folder into a temp
    ''' folder and opens the copy with the associated program.
    ''' </summary>
    Private Sub wp_UploadFormat_Parameter()
        Dim Ws_UploadSampleParameter As String
        Dim Ws_Directory As String
        Try
            Ws_Directory = "C:\Temp\QuotationTracker"
            If Not System.IO.Directory.Exists(Ws_Directory) Then
                ' The folder is created only if missing; the backslashes are turned into the
                ' platform's separator first.
                System.IO.Directory.CreateDirectory(Ws_Directory.Replace("\"c, IO.Path.DirectorySeparatorChar))
            End If
            Ws_UploadSampleParameter = Ws_Directory & "\QT-Parameter.xls"
            ' File.Copy without overwrite throws if the target exists, so an older copy is deleted
            ' before the fresh template is copied.
            If System.IO.File.Exists(Ws_UploadSampleParameter) Then
                System.IO.File.Delete(Ws_Directory & "\QT-Parameter.xls")
                System.IO.File.Copy(sl_ApplicationPath & "\Uploads\QT-Parameter.xls", Ws_Directory & "\QT-Parameter.xls")
            Else
                System.IO.File.Copy(sl_ApplicationPath & "\Uploads\QT-Parameter.xls", Ws_Directory & "\QT-Parameter.xls")
            End If
            wp_OpenExcelDoc(Ws_UploadSampleParameter)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub wp_SetIcon()
        Me.Cursor = Cursors.WaitCursor
        Try
            tspIcon.Image = My.Resources.OrgMenu2018a
            tspIcon.ToolTipText = "Organization"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Clears ObjFrmUploadParameter when this form closes.
    ''' </summary>
    Private Sub frmUploadParameter_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ObjFrmUploadParameter = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Sets the New and Import buttons from the add right for module 33; when gl_ProfileID is -1 no
    ''' check is made and the designer settings stay.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            If gl_ProfileID <> -1 Then
                wf_CheckModuleRights(33, bw_Add, bw_Modify, bw_Delete)
                If bw_Add = False Then
                    btnNew.Enabled = False
                    btnImport.Enabled = False
                    btnSave.Enabled = True

                ElseIf bw_Add = True Then
                    btnNew.Enabled = True
                    btnImport.Enabled = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Opens the chosen workbook through Excel automation and accepts it only if it has a sheet
    ''' named "Sheet1" whose cell A1 reads "Parameter". That header matters because wp_FillGrid
    ''' reads the same sheet with its first row as column names, and later code looks up the
    ''' "Parameter" column by name. Any exception shows a message and returns False.
    ''' </summary>
    Private Function wf_HeaderValidation() As Boolean
        Dim Ws_FileName As String
        Dim oBook As Excel.Workbook
        Dim oApp As Excel.Application
        Dim oSheet As Excel.Worksheet
        Dim ord_Rng As Object

        Try
            Ws_FileName = txtSelectFileName.Text
            oApp = New Excel.ApplicationClass
            oBook = oApp.Workbooks.Open(Ws_FileName)
            Try
                ' Asking for a sheet name that does not exist throws, which is turned into a
                ' message; the Finally block still closes Excel.
                oSheet = oBook.Worksheets("Sheet1")
            Catch ex As Exception
                MsgBox("Please Check The Excel Sheet Name", MsgBoxStyle.Critical, "QuotationTracker")
                Return False
            End Try

            ord_Rng = oSheet.Cells(1, 1).Value
            ' The text compare is exact: "parameter" or a trailing space fails, and the message
            ' quotes the header that was found.
            If ord_Rng <> "Parameter" Then
                MsgBox("Please correct the Header Name From  " & ord_Rng & " To Parameter", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
                Return False
            End If
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        Finally
            ' Releases the sheet, workbook and application in that order, closing and quitting
            ' Excel, then forces collection so the Excel process can exit and the file is not left
            ' locked for the OLE DB read that follows.
            Ws_FileName = Nothing
            If oSheet IsNot Nothing AndAlso System.Runtime.InteropServices.Marshal.IsComObject(oSheet) Then
                System.Runtime.InteropServices.Marshal.ReleaseComObject(oSheet)
            End If
            oSheet = Nothing
            If oBook IsNot Nothing Then
                oBook.Close()
                If System.Runtime.InteropServices.Marshal.IsComObject(oBook) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(oBook)
            End If
            oBook = Nothing
            If oApp IsNot Nothing Then
                oApp.Quit()
                If System.Runtime.InteropServices.Marshal.IsComObject(oApp) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(oApp)
            End If
            oApp = Nothing
            GC.Collect()
            GC.WaitForPendingFinalizers()
        End Try
    End Function
    ''' <summary>
    ''' Stops at the first row whose Parameter cell is null, writes "Please enter Parameter" into
    ''' its Error column and returns False; returns True only if every row has a value. Any
    ''' exception also gives False.
    ''' </summary>
    Private Function wf_DataValidation() As Boolean
        Dim Wl_RowCount As Integer = 2
        Dim rOw As DataRow
        Dim Ds_Param As DataSet
        Dim Wb_Validation As Boolean
        Try
            Ds_Param = grdParameter.DataSource
            Wb_Validation = True
            For Each rOw In Ds_Param.Tables(0).Rows
                If IsDBNull(rOw.Item("Parameter")) Then
                    rOw.Item("Error") = "Please enter Parameter"
                    Return False
                Else
                    Wl_RowCount = Wl_RowCount + 1
                End If
            Next
            Return Wb_Validation

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Function
    ''' <summary>
    ''' Adds the Error column to the loaded table and sets up two read-only grid columns: the first
    ''' is headed "Parameter" whatever its source name, and the second, Error, is where
    ''' wf_DataValidation writes its messages.
    ''' </summary>
    Private Sub wp_AddTableStyles()
        Dim ds As DataSet
        Try
            grdParameter.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)
            ds = grdParameter.DataSource
            ' AcceptChanges after adding the column puts the rows in Unchanged state, which
            ' wp_SaveBatch relies on when it marks them deleted. Calling this twice on one table
            ' throws because Error already exists; the error is caught and shown.
            ds.Tables(0).Columns.Add("Error")
            ds.AcceptChanges()
            With grdParameter
                .Columns(0).HeaderText = "Parameter"
                .Columns(0).Width = 850
                .Columns(0).Resizable = DataGridViewTriState.True
                .Columns(0).ReadOnly = True
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(1).HeaderText = "Error"
                .Columns(1).Visible = True
                .Columns(1).ReadOnly = True
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).Width = 450
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Binds the grid to an empty result with the usrChild name column, so the headers and styles
    ''' show before any file is loaded.
    ''' </summary>
    Private Sub wp_GiveHeaderNameToGrid()
        Try
            Dim Ws_SQLstring As String = String.Empty
            ' 1 <> 1 is never true, so only the column layout comes back, with no rows.
            Ws_SQLstring = "SELECT usrcName FROM usrChild WHERE 1 <> 1"
            grdParameter.DataSource = clsDataStore.Access.FillStatement(Ws_SQLstring)
            wp_AddTableStyles()
            Ws_SQLstring = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub
    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = gc_BackColor
            TlStrip.BackColor = gc_BackColor
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Returns False at the first missing input, puts the error icon on that control and moves
    ''' focus to it; an exception also gives False.
    ''' </summary>
    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Dim Ws_FollowupComments As String = ""
        Try

            ' SelectedValue is Nothing while no item is chosen, which is the state wp_Fill and
            ' wp_New leave the combo in.
            If IsNothing(cboParameterType.SelectedValue) Then
                errProvider.SetError(cboParameterType, "Please select a Parameter Type")
                cboParameterType.Focus()
                Return False
            Else
                errProvider.SetError(cboParameterType, "")
            End If
            If Trim(txtSelectFileName.Text) = "" Then
                errProvider.SetError(btnImport, "Please browse the file to upload")
                btnImport.Focus()
                Return False
            Else
                errProvider.SetError(btnImport, "")
            End If
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Function
    Public Sub wp_Add() Implements ITransaction.wp_Add
    End Sub
    Public Sub wp_Clear() Implements ITransaction.wp_Clear
    End Sub
    Public Sub wp_Delete() Implements ITransaction.wp_Delete
    End Sub
    Public Sub wp_Edit() Implements ITransaction.wp_Edit
    End Sub
    ''' <summary>
    ''' Fills the parameter-type combo from usrParent with a list that depends on lg_Edition; names
    ''' are shown and IDs become SelectedValue for wp_SaveBatch.
    ''' </summary>
    Public Sub wp_Fill() Implements ITransaction.wp_Fill
        Dim Ws_SQLstring As String = ""
        Try
            ' Editions 4 and 7 exclude more IDs than edition 5; no other edition sets a query
            ' here.
            Select Case lg_Edition
                Case 4, 7
                    Ws_SQLstring = "SELECT usrpID,usrpName FROM usrParent WHERE usrpID NOT IN(2,3,4,5,6,7,13,14,15,16,18,19,20) ORDER BY usrpName"
                Case 5
                    Ws_SQLstring = "SELECT usrpID,usrpName FROM usrParent WHERE usrpID NOT IN(2,3,4,5,6,7,13,14,15,16) ORDER BY usrpName"
            End Select
            cboParameterType.DataSource = clsDataStore.Access.FillStatement(Ws_SQLstring)
            cboParameterType.DisplayMember = "usrpName"
            cboParameterType.ValueMember = "usrpID"
            ' Selecting item 0 and then -1 leaves the combo bound with nothing chosen, so the user
            ' must pick a type.
            If cboParameterType.Items.Count > 0 Then
                cboParameterType.SelectedIndex = 0
                cboParameterType.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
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
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            wp_Save()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            wp_New()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Puts the picked .xls path into the file box; the file is only read when Upload is pressed.
    ''' </summary>
    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Dim Ws_Filename As String
        Dim Fd As OpenFileDialog = New OpenFileDialog
        Try
            Fd.Filter = "Excel Document (*.xls)|*.xls"
            ' The dialog result is not checked; after a cancel the box takes the dialog's FileName
            ' as it stands.
            Fd.ShowDialog()
            Ws_Filename = Fd.FileName.ToString
            txtSelectFileName.Text = Ws_Filename
            errProvider.SetError(btnImport, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Each tick runs one batch of five inserts; wp_SaveBatch stops the timer and restarts it only
    ''' while rows remain.
    ''' </summary>
    Private Sub tmruploadparam_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmruploadparam.Tick
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_SaveBatch()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Copies the "Parameter Format.xls" sample into the temp folder and opens it. Edition 5 takes
    ''' it from sl_ApplicationPath, and every other edition from the folder returned by wf_ReadINI.
    ''' </summary>
    Private Sub btnuploadsample_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnuploadsample.Click
        Me.Cursor = Cursors.WaitCursor
        Dim Ws_UploadSampleParameter As String
        Dim Ws_Directory As String
        Try
            Ws_Directory = "C:\Temp\QuotationTracker"
            If Not System.IO.Directory.Exists(Ws_Directory) Then
                System.IO.Directory.CreateDirectory(Ws_Directory.Replace("\"c, IO.Path.DirectorySeparatorChar))
            End If
            Ws_UploadSampleParameter = Ws_Directory & "\Parameter Format.xls"
            ' As in wp_UploadFormat_Parameter, an existing copy is deleted first because File.Copy
            ' does not overwrite.
            If lg_Edition = 5 Then
                If System.IO.File.Exists(Ws_UploadSampleParameter) Then
                    System.IO.File.Delete(Ws_Directory & "\Parameter Format.xls")
                    System.IO.File.Copy(sl_ApplicationPath & "\Uploads\Parameter Format.xls", Ws_Directory & "\Parameter Format.xls")
                Else
                    System.IO.File.Copy(sl_ApplicationPath & "\Uploads\Parameter Format.xls", Ws_Directory & "\Parameter Format.xls")
                End If
            Else

                If System.IO.File.Exists(Ws_UploadSampleParameter) Then
                    System.IO.File.Delete(Ws_Directory & "\Parameter Format.xls")
                    System.IO.File.Copy(wf_ReadINI() & "\Uploads\Parameter Format.xls", Ws_Directory & "\Parameter Format.xls")
                Else
                    System.IO.File.Copy(wf_ReadINI() & "\Uploads\Parameter Format.xls", Ws_Directory & "\Parameter Format.xls")
                End If
            End If
            wp_OpenExcelDoc(Ws_UploadSampleParameter)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Opens the file through the shell so its associated program starts maximised.
    ''' </summary>
    Private Sub wp_OpenExcelDoc(ByVal File As String)
        Try
            Dim ExcelProcess As New Process
            Dim ExcelStartInfo As New ProcessStartInfo

            ExcelStartInfo.FileName = File
            ' UseShellExecute is needed to open a document by file type instead of starting it as
            ' an executable.
            ExcelStartInfo.UseShellExecute = True
            ExcelStartInfo.WindowStyle = ProcessWindowStyle.Maximized
            ExcelProcess.StartInfo = ExcelStartInfo
            Process.Start(ExcelStartInfo)
            ExcelProcess.Dispose()
            ExcelStartInfo = Nothing
            GC.Collect()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub btnuploadformat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnuploadformat.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_UploadFormat_Parameter()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Sets the custom renderer on the toolbar after the designer controls exist.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        TlStrip.Renderer = New ClsToolbarRenderer
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Upload is a three-step check: the header via Excel, then the rows read into the grid, then
    ''' each row's Parameter value. Save is enabled only when all three pass.
    ''' </summary>
    Private Sub btnUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpload.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If txtSelectFileName.Text = "" Then
                MsgBox("Please select the file", MsgBoxStyle.Exclamation, "QuotationTracker")
                errProvider.SetError(btnImport, "Please select the file")
                ' Exit Try jumps past the Catch, so the cursor is still reset below.
                Exit Try
            End If
            ' The grid is filled only after the header check, since the column lookups need the
            ' "Parameter" header.
            If wf_HeaderValidation() = True Then
                wp_FillGrid()
                If wf_DataValidation() = True Then
                    btnSave.Enabled = True
                Else
                    btnSave.Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Reads Sheet1 of the chosen file through the Jet OLE DB provider into a new DataSet and binds
    ''' it to the grid, then adds the Error column through wp_AddTableStyles.
    ''' </summary>
    Private Sub wp_FillGrid()
        Me.Cursor = Cursors.WaitCursor
        Dim Fd As OpenFileDialog = New OpenFileDialog
        Dim ds As DataSet = New DataSet
        Dim Ws_Filename As String
        Try
            ' The Excel 8.0 setting reads .xls files, and Jet's default takes the first row as
            ' column names, so A1 "Parameter" becomes the column name.
            Ws_Filename = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
                txtSelectFileName.Text & _
                ";Extended Properties=Excel 8.0;"

            Dim oledbConn As OleDbConnection = New OleDbConnection(Ws_Filename)
            Dim oleDbAdapter As OleDbDataAdapter = New OleDbDataAdapter
            Dim oleDbComm As OleDbCommand = New OleDbCommand
            Dim ds_Param As DataSet = New DataSet

            oleDbComm.Connection = oledbConn
            ' Sheet names in Jet queries take a trailing $ and brackets; only Sheet1 is read,
            ' which matches wf_HeaderValidation.
            oleDbComm.CommandText = "SELECT * FROM [Sheet1$]"
            oleDbAdapter.SelectCommand = oleDbComm
            oleDbAdapter.Fill(ds_Param, "sheet1")
            Try
                grdParameter.DataSource = ds_Param
                grdParameter.DataMember = "sheet1"
                wp_AddTableStyles()
                btnImport.Enabled = False
                ' Import is locked once a file is loaded; Save is set here but btnUpload_Click
                ' then sets it from the data check.
                btnSave.Enabled = True
                ' An empty sheet still binds an empty grid; wp_Save later stops on a zero row
                ' count.
                If ds_Param.Tables(0).Rows.Count = 0 Then
                    MsgBox("No data found", MsgBoxStyle.Exclamation, "QuotationTracker")
                    Exit Sub
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Finally
                Fd = Nothing
                Ws_Filename = Nothing
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
End Class
