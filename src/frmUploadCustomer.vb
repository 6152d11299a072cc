Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.IO

Public Class frmUploadCustomer

    ''' <summary>
    ''' Filled by wf_CheckModuleRights in wp_CheckRightsOnLoad. Of the three flags, only the add
    ''' right changes anything here: it sets whether the New and browse buttons are enabled.
    ''' </summary>
    Private bw_Add As Boolean
    Private bw_Modify As Boolean
    Private bw_Delete As Boolean
    ''' <summary>
    ''' Row count taken by wp_Save when an upload starts. wp_SaveBatch compares it with the rows
    ''' still left to show progress, such as "10/12".
    ''' </summary>
    Private Wl_totalCount As Long
    '*******************************************************************************
    'Purpose: Manages rights on Load
    'Inputs:  None
    'Returns: None
    'Modification history:
    '
    '   Date        Reason
    '   08/09/2009  Described  
    '*******************************************************************************
    Private Sub wp_CheckRightsOnLoad()

        Try
            'Check if it is the admin user logged in
            If gl_ProfileID <> -1 Then

                'Call here to check Add, Modify, Delete rights and update bw_Add, bw_Modify, bw_Delete
                wf_CheckModuleRights(19, bw_Add, bw_Modify, bw_Delete)

                ' Browsing for a file and clearing the form both follow the add right, so the two
                ' buttons always share one state.
                If bw_Add = False Then
                    btnNew.Enabled = False ' Disable New button
                    btnImport.Enabled = False

                ElseIf bw_Add = True Then
                    btnNew.Enabled = True ' Enable New button
                    btnImport.Enabled = True
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    '*******************************************************************************
    'Purpose: Validation for Data Upload Customer
    'Inputs:   
    'Returns: True or False
    'Modification history:
    '
    '   Date        Reason
    '   03/22/2013  Described  
    '*******************************************************************************
    Private Function wf_DataValidation() As Boolean
        Try
            Dim datarow As DataRow
            Dim Lboo_isvalid As Boolean
            Dim Wl_RowNo As Integer
            Dim ds_ValidationCheck As DataSet

            ' Reads the DataSet bound by wp_FillGrid. The "Error" column written below exists only
            ' because wp_AddTableStyles added it, so this must run after the grid is filled.
            ds_ValidationCheck = grdCustomer.DataSource
            Wl_RowNo = 2
            ' Starts valid and can only be switched to False. One blank Name anywhere fails the
            ' whole file, while the loop still marks every bad row.
            Lboo_isvalid = True

            For Each datarow In ds_ValidationCheck.Tables(0).Rows
                ' A blank Name cell arrives from the Excel reader as DBNull. The message goes into
                ' that row's Error column so the user sees it beside the row in the grid.
                If IsDBNull(datarow("Name")) Then
                    datarow("Error") = "Please enter Name"
                    Lboo_isvalid = False
                End If
                Wl_RowNo = Wl_RowNo + 1
            Next
            ' If anything above throws, the message box shows and the function falls through
            ' returning the Boolean default False, which keeps Save disabled in btnUpload_Click.
            Return Lboo_isvalid
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Function
    '*******************************************************************************
    'Purpose: validation for Upload of Header
    'Inputs:   
    'Returns: True or False
    'Modification history:
    '
    '   Date        Reason
    '   03/25/2013  Described  
    '*******************************************************************************
    Private Function wf_HeaderValidation() As Boolean

        ' Opens the chosen workbook through Excel automation and checks that row 1 of Sheet1 holds
        ' exactly the eight headings Name, ContactPerson, Address, TelephoneNo, MobileNo, Email,
        ' Website and Notes in columns A to H. The grid styling and the save code address the
        ' columns by these names and positions.
        Dim xlWb As Microsoft.Office.Interop.Excel.Workbook
        Dim xlApp As Microsoft.Office.Interop.Excel.Application
        Dim xlWs As Microsoft.Office.Interop.Excel.Worksheet
        Dim File As String
        Try
            File = txtSelectFileName.Text
            ' Starts a separate Excel instance. The Finally block quits it on every path,
            ' including the early returns below.
            xlApp = New Microsoft.Office.Interop.Excel.ApplicationClass
            xlWb = xlApp.Workbooks.Open(File)
            Try
                ' Worksheets looks the sheet up by name, so a workbook whose sheet has another
                ' name throws here. wp_FillGrid also queries [Sheet1$], so both places depend on
                ' that name.
                xlWs = xlWb.Worksheets("Sheet1")
            Catch ex As Exception
                MsgBox("Please Check The Excel Sheet Name", MsgBoxStyle.Critical, "QuotationTracker")
                ' Exit Function returns False, and the outer Finally still runs, so the workbook
                ' is closed and Excel quit.
                Exit Function
            End Try

            Dim CellValue As Object
            ' With Option Strict Off this comparison is late bound. An empty heading cell gives
            ' Nothing, which compares as an empty string, so it fails the check and the message
            ' shows a blank name.
            CellValue = xlWs.Cells(1, 1).Value
            If CellValue <> "Name" Then
                MsgBox("Please correct the Header Name From  " & CellValue & " To Name", MsgBoxStyle.Critical, "QuotationTracker")
                Return False
            End If

            CellValue = xlWs.Cells(1, 2).Value
            ' Checks return at the first mismatch, so only one wrong heading is reported per
            ' attempt. For example, "Contact Person" with a space in B1 stops here, since the
            ' match is exact.
            If CellValue <> "ContactPerson" Then
                MsgBox("Please correct the Header Name From  " & CellValue & " To ContactPerson", MsgBoxStyle.Critical, "QuotationTracker")
                Return False
            End If

            CellValue = xlWs.Cells(1, 3).Value
            If CellValue <> "Address" Then
                MsgBox("Please correct the Header Name From  " & CellValue & " To Address", MsgBoxStyle.Critical, "QuotationTracker")
                Return False
            End If

            CellValue = xlWs.Cells(1, 4).Value
            If CellValue <> "TelephoneNo" Then
                MsgBox("Please correct the Header Name From  " & CellValue & " To TelephoneNo", MsgBoxStyle.Critical, "QuotationTracker")
                Return False
            End If

            CellValue = xlWs.Cells(1, 5).Value
            If CellValue <> "MobileNo" Then
                MsgBox("Please correct the Header Name From  " & CellValue & " To MobileNo", MsgBoxStyle.Critical, "QuotationTracker")
                Return False
            End If

            CellValue = xlWs.Cells(1, 6).Value
            If CellValue <> "Email" Then
                MsgBox("Please correct the Header Name From  " & CellValue & " To Email", MsgBoxStyle.Critical, "QuotationTracker")
                Return False
            End If

            CellValue = xlWs.Cells(1, 7).Value
            If CellValue <> "Website" Then
                MsgBox("Please correct the Header Name From  " & CellValue & " To Website", MsgBoxStyle.Critical, "QuotationTracker")
                Return False
            End If

            CellValue = xlWs.Cells(1, 8).Value
            If CellValue <> "Notes" Then
                MsgBox("Please correct the Header Name From  " & CellValue & " To Notes", MsgBoxStyle.Critical, "QuotationTracker")
                Return False
            End If

            ' Reached only when all eight headings match in order.
            Return True

        Catch ex As Exception
            ' Any other failure, such as a file Excel cannot open, shows the message and returns
            ' the default False.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            ' References are released from the inside out: the sheet first, then the workbook is
            ' closed, then Excel is quit.
            xlWs = Nothing
            If xlWb IsNot Nothing Then xlWb.Close()
            xlWb = Nothing
            If xlApp IsNot Nothing Then xlApp.Quit()
            xlApp = Nothing
            ' Forcing a collection and waiting for finalizers lets the COM wrappers dropped above
            ' release their Excel references, so the Excel process can end.
            GC.Collect()
            GC.WaitForPendingFinalizers()
            File = Nothing
        End Try

    End Function
    '*******************************************************************************
    'Purpose:  Style the table
    'Inputs:   
    'Returns: Nothing
    'Modification history:
    '
    '   Date        Reason
    '   03/22/2013  Described  
    '*******************************************************************************
    Private Sub wp_AddTableStyles()
        ' The column layout assumes the eight data columns come first, in the heading order
        ' checked by wf_HeaderValidation, with the added Error column as the ninth.
        Dim ds_Cusvalidation As DataSet

        Try
            grdCustomer.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)
            ds_Cusvalidation = grdCustomer.DataSource
            ' Adds the column that wf_DataValidation writes its messages into. It appears as grid
            ' column index 8.
            ds_Cusvalidation.Tables(0).Columns.Add("Error")
            ' AcceptChanges leaves every row Unchanged. Because of this, the Delete calls in
            ' wp_SaveBatch only mark rows, and indexes stay stable until that method accepts
            ' changes itself.
            ds_Cusvalidation.AcceptChanges()
            With grdCustomer

                .Columns(0).HeaderText = "Name"
                ' Every column is read-only, so the grid shows the file contents and errors but
                ' cannot be edited before saving.
                .Columns(0).ReadOnly = True
                .Columns(0).Resizable = DataGridViewTriState.True
                .Columns(0).Width = 150
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(1).HeaderText = "ContactPerson"
                .Columns(1).ReadOnly = True
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).Width = 150
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(2).HeaderText = "Address"
                .Columns(2).ReadOnly = True
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).Width = 180
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(3).HeaderText = "TelephoneNo"
                .Columns(3).ReadOnly = True
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).Width = 100
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(4).HeaderText = "MobileNo"
                .Columns(4).ReadOnly = True
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).Width = 150
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).HeaderText = "Email"
                .Columns(5).ReadOnly = True
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).Width = 100
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(6).HeaderText = "Website"
                .Columns(6).ReadOnly = True
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).Width = 100
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(7).HeaderText = "Notes"
                .Columns(7).ReadOnly = True
                .Columns(7).Resizable = DataGridViewTriState.True
                .Columns(7).Width = 100
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(8).HeaderText = "Error"
                .Columns(8).Visible = True
                .Columns(8).ReadOnly = True
                .Columns(8).Resizable = DataGridViewTriState.True
                ' The Error column is the widest so a full validation message fits.
                .Columns(8).Width = 450
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub
    '*******************************************************************************
    'Purpose:  Fills the grid with the empty customer structure
    'Inputs:    
    'Returns:  Nothing
    'Modification history:
    '
    '   Date        Reason
    '   03/22/2013  Described  
    '*******************************************************************************
    Private Sub wp_FillGridCustomer()

        Try
            Dim ls_sql As String = String.Empty

            ' The condition 1 <> 1 is never true, so the query returns no rows, only the Customer
            ' column layout, giving an empty grid shaped like the table.
            ls_sql = "SELECT cusName,cusContactPerson,cusAddress,cusTelNo,cusMobileNo,cusEmail,cusWebsite, cusRemarks " & _
            " FROM Customer" & _
                     " WHERE 1 <> 1"
            grdCustomer.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            ' Adds the Error column and headings to the empty result. wp_AddTableStyles casts
            ' grdCustomer.DataSource to DataSet, so FillStatement's result must be one.
            wp_AddTableStyles()
            ls_sql = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub
    '*******************************************************************************
    'Purpose: To set the background color to all forms
    'Inputs:   NIL
    'Returns:  Nothing
    'Modification history:
    '04/05/2009
    '*******************************************************************************
    Private Sub wp_SetBackColor()
        Try
            ' gc_BackColor is shared, so this form and its toolstrip take the same background as
            ' other forms.
            Me.BackColor = gc_BackColor
            TlStrip.BackColor = gc_BackColor
        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    '*******************************************************************************
    'Purpose:Set called when the form size is changed the title is retained in same place
    '
    'Returns: Nothing
    'Modification history:
    '
    '   Date        Reason
    '   07/22/2008  Created
    '*******************************************************************************
    Private Sub frmUploadCustomer_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        ' Runs on every client-size change, so gp_SetFormTitle redraws the title each time the
        ' form is resized.
        Me.Cursor = Cursors.WaitCursor
        Try
            gp_SetFormTitle(Me, "Upload Customer")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    '*******************************************************************************
    'Purpose:Handles shortcut keys
    '
    'Returns: Nothing
    'Modification history:
    '
    '   Date        Reason
    '   07/31/2008  Created
    '*******************************************************************************
    Private Sub frmUploadCustomer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim Ll_ans As Long
        Try
            ' Escape asks before closing, and only a Yes answer closes the form.
            If e.KeyValue = Keys.Escape Then    ' Escape Key
                Ll_ans = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker")
                If Ll_ans = vbYes Then wp_Close()
            End If
            ' Each shortcut acts only when its button is both enabled and visible. Keyboard users
            ' therefore get the same limits that the rights check and the upload state put on the
            ' buttons.
            If e.Control = True Then
                Select Case e.KeyData
                    Case Keys.Control + Keys.N ' New
                        If btnNew.Enabled = True And btnNew.Visible = True Then wp_New()
                    Case Keys.Control + Keys.S ' Save
                        If btnSave.Enabled = True And btnSave.Visible = True Then wp_Save()
                    Case Keys.Control + Keys.U ' Uploadformat
                        If btnuploadformat.Enabled = True And btnuploadformat.Visible = True Then wp_UploadFormat_Customer()
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    '*******************************************************************************
    'Purpose: Initializes the form on load
    'Inputs:  None
    'Returns: None
    '*******************************************************************************
    Private Sub frmUploadCustomer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.ST_Bg_Icon
            Me.Cursor = Cursors.WaitCursor
            Me.Text = ""
            lbluploadingstatus.Text = ""
            lblWarning.Text = "Warning!!! Upload supports predefined format as prescribed by Galbetia. For more details visit www.galbetia.example OR contact support@galbetia.example."
            txtSelectFileName.Text = ""
            btnImport.Focus()
            ' Save stays disabled until a file passes the header and data checks in
            ' btnUpload_Click.
            btnSave.Enabled = False
            wp_SetIcon()
            ' Rights are applied last so they override the default button states set above.
            wp_CheckRightsOnLoad()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            ' Finally restores the cursor even when one of the setup calls throws.
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub
    '*******************************************************************************
    'Purpose: Set icon
    'Inputs:  None
    'Returns: None
    'Modification history:
    '
    '   Date        Reason
    '   12/12/2013  Described  
    '*******************************************************************************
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
    
    '*******************************************************************************
    'Purpose: On form closing set the object to nothing
    'Inputs:  None
    'Returns: None
    '*******************************************************************************
    Private Sub frmUploadCustomer_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            ' Clears the shared reference in ObjectForm so it no longer points at this closing
            ' form.
            ObjectForm.ObjFrmUploadCustomer = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    '*******************************************************************************
    'Purpose:From the  browse button in the upload form the browse window opens
    'Inputs: None
    'Returns: 
    'Modification history:
    '
    '   Date        Reason
    '   03/21/2013
    '*******************************************************************************
    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Dim openFile As New OpenFileDialog
        Dim FilePath As String
        Try
            ' Only .xls files are offered, matching the Jet Excel 8.0 connection that wp_FillGrid
            ' builds.
            openFile.Filter = "Excel Document (*.xls)|*.xls"
            ' The dialog result is not checked. On cancel, FileName is an empty string, which
            ' clears the text box, and btnUpload_Click then asks for a file.
            openFile.ShowDialog()
            FilePath = openFile.FileName.ToString()
            txtSelectFileName.Text = FilePath
            ' Clears the "Please select the file" marker that btnUpload_Click sets on this button.
            epUploadcustomer.SetError(btnImport, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    '*******************************************************************************
    'Purpose: Clicking save button the data in the grid is saved
    'Inputs:  None      
    'Returns: Nothing
    'Modification history:
    '
    '   Date        Reason
    '   03/21/2013  Describe
    '   12/05/2008
    '*******************************************************************************
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            wp_Save()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub
    '********************************************************************************************
    'Purpose: Saving Customers in Bulk
    'Inputs: None
    'Returns:None
    'Modification history:
    '
    ' Date        Reason
    ' 03/26/2013
    '********************************************************************************************
    Private Sub wp_Save()

        Try
            ' License type 1 blocks bulk saving. Upload is enabled again so the user can still
            ' reload and check files.
            If lg_LicenseType = 1 Then
                MsgBox("Upload option is not available in Trial Edition." & Chr(13) & Chr(10) & "Upload option would be enabled on purchase of license" & Chr(13) & Chr(10) & "Contact Galbetia or mail us at sales@galbetia.example for more details", MsgBoxStyle.Critical, "QuotationTracker")
                btnUpload.Enabled = True
                Exit Sub
            End If

            ' Counted before any batch runs, and read by wp_SaveBatch for the progress text.
            Wl_totalCount = grdCustomer.RowCount()

            If Wl_totalCount = 0 Then
                MsgBox("No data found", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If

            lbluploadingstatus.Visible = True
            lbluploadingstatus.Text = "Uploading please wait :0/" & Wl_totalCount
            btnNew.Enabled = False
            ' No rows are written here. Starting the timer hands the work to tmruploadcus_Tick,
            ' which saves up to five rows per tick through wp_SaveBatch.
            tmruploadcus.Enabled = True
            ' New, Save and Upload are disabled while batches run so the grid data is not replaced
            ' mid-upload. wp_SaveBatch enables New at the end, and New and Save after a failure.
            btnSave.Enabled = False
            btnUpload.Enabled = False
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    '*******************************************************************************
    'Purpose:To close the form
    'Inputs: NIL
    'Returns:None
    'Modification history:
    '
    '   Date        Reason
    '   03/21/2013  Described
    '   12/05/2008
    '*******************************************************************************
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            wp_Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Shared by the Close button and the Escape shortcut.
    ''' </summary>
    Private Sub wp_Close()
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub


    '*******************************************************************************
    'Purpose: Clicking New button clears the window
    'Inputs:  None
    'Returns: Nothing
    'Modification history:
    '
    '   Date        Reason
    '   08/27/2008  Corrected modifications
    '   08/25/2008  Added reference to the new label
    '*******************************************************************************
    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Try
            wp_New()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.SystemModal, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Resets the form for another file: it clears the path and grid, enables browse and Upload
    ''' again, and leaves Save disabled until a new file validates.
    ''' </summary>
    Private Sub wp_New()
        Try
            txtSelectFileName.Text = ""
            ' Unbinding drops the DataSet, including any rows not yet saved.
            grdCustomer.DataSource = Nothing
            btnImport.Enabled = True
            btnSave.Enabled = False
            btnImport.Focus()
            ' The status colour goes back to red; wp_SaveBatch switches it to black only after a
            ' complete upload.
            lbluploadingstatus.ForeColor = Color.Red
            lbluploadingstatus.Text = ""
            'Upload Button
            btnUpload.Enabled = True
            epUploadcustomer.SetError(btnImport, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    '*******************************************************************************
    'Purpose: Upload Process by 5 batch process
    'Inputs:  Nothing
    'Returns: Nothing
    'Modification history:
    '
    '   Date        Reason
    '   03/23/2013  Described
    '*******************************************************************************
    Private Sub tmruploadcus_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmruploadcus.Tick
        ' Each tick runs one batch. wp_SaveBatch turns the timer off while it works and back on
        ' only when rows remain.
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_SaveBatch()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    '********************************************************************************************
    'Purpose: Saving Customers in Bulk by 5 Batch process, repeated by the timer until no data is left
    'Inputs: None
    'Returns:None
    'Modification history:
    '
    ' Date        Reason
    ' 03/23/2013
    '********************************************************************************************
    Private Sub wp_SaveBatch()
        ' Writes up to five grid rows to Customer in one transaction, removes them from the
        ' DataSet and re-arms the timer if rows remain. With 12 rows, the first tick shows 5/12,
        ' the second 10/12, and the third saves the last two and reports success.
        Dim datarow As DataRow
        Dim Stbuilder As DataTable = New DataTable
        Dim Wi_RowLoop As Integer
        Dim Ws_ConCusName As String
        Dim Ws_ConCusAddress As String
        Dim Ws_ConCusContactPerson As String
        Dim Ws_ConCusTelNo As String
        Dim Ws_ConCusMobileNo As String
        Dim Ws_ConCusEmail As String
        Dim Ws_ConCusWebsite As String
        Dim Ws_ConCusRemarks As String
        Dim RowCount As Long
        Dim RowCountTemp As Long
        ' One transaction per batch, so a failure rolls back only the current rows; earlier
        ' batches are already committed.
        Dim TransCustomer As New clsDataStore.Access.Transaction
        Dim Wl_CheckCount As Integer
        Dim ds_CustomerDetails As DataSet
        Wi_RowLoop = 0
        Try
            ds_CustomerDetails = grdCustomer.DataSource
            ' The timer is stopped first so no other tick starts a batch while this one runs.
            tmruploadcus.Enabled = False
            With TransCustomer

                ' With no rows the method does nothing, and the timer stays off.
                If grdCustomer.RowCount > 0 Then
                    .BeginTransaction()

                    For Each datarow In ds_CustomerDetails.Tables(0).Rows
                        ' Each field follows the same pattern: DBNull becomes an empty string;
                        ' otherwise the text goes through ReplaceSpecialChr and is cut with Mid to
                        ' the field's length. For example, a 120-character name keeps its first
                        ' 100 characters.
                        If IsDBNull(datarow("Name")) Then
                            Ws_ConCusName = ""
                        Else
                            Ws_ConCusName = datarow("Name")
                            Ws_ConCusName = ReplaceSpecialChr(Ws_ConCusName)
                            Ws_ConCusName = Mid(Ws_ConCusName, 1, 100)
                        End If

                        If IsDBNull(datarow("ContactPerson")) Then
                            Ws_ConCusContactPerson = ""
                        Else
                            Ws_ConCusContactPerson = datarow("ContactPerson")
                            Ws_ConCusContactPerson = ReplaceSpecialChr(Ws_ConCusContactPerson)
                            Ws_ConCusContactPerson = Mid(Ws_ConCusContactPerson, 1, 50)
                        End If
                        If IsDBNull(datarow("Address")) Then
                            Ws_ConCusAddress = ""
                        Else
                            Ws_ConCusAddress = datarow("Address")
                            Ws_ConCusAddress = ReplaceSpecialChr(Ws_ConCusAddress)
                            Ws_ConCusAddress = Mid(Ws_ConCusAddress, 1, 250)
                        End If

                        If IsDBNull(datarow("TelephoneNo")) Then
                            Ws_ConCusTelNo = ""
                        Else
                            Ws_ConCusTelNo = datarow("TelephoneNo")
                            Ws_ConCusTelNo = ReplaceSpecialChr(Ws_ConCusTelNo)
                            Ws_ConCusTelNo = Mid(Ws_ConCusTelNo, 1, 250)
                        End If

                        If IsDBNull(datarow("MobileNo")) Then
                            Ws_ConCusMobileNo = ""
                        Else
                            Ws_ConCusMobileNo = datarow("MobileNo")
                            Ws_ConCusMobileNo = ReplaceSpecialChr(Ws_ConCusMobileNo)
                            Ws_ConCusMobileNo = Mid(Ws_ConCusMobileNo, 1, 250)
                        End If

                        If IsDBNull(datarow("Email")) Then
                            Ws_ConCusEmail = ""
                        Else
                            Ws_ConCusEmail = datarow("Email")
                            Ws_ConCusEmail = ReplaceSpecialChr(Ws_ConCusEmail)
                            Ws_ConCusEmail = Mid(Ws_ConCusEmail, 1, 250)
                        End If

                        If IsDBNull(datarow("Website")) Then
                            Ws_ConCusWebsite = ""
                        Else
                            Ws_ConCusWebsite = datarow("Website")
                            Ws_ConCusWebsite = ReplaceSpecialChr(Ws_ConCusWebsite)
                            Ws_ConCusWebsite = Mid(Ws_ConCusWebsite, 1, 50)
                        End If

                        If IsDBNull(datarow("Notes")) Then
                            Ws_ConCusRemarks = ""
                        Else
                            Ws_ConCusRemarks = datarow("Notes")
                            Ws_ConCusRemarks = ReplaceSpecialChr(Ws_ConCusRemarks)
                            ' The Notes length depends on the edition: 1000 characters for edition
                            ' 5, 500 for 7 and 250 for 4. For any other value the text is kept at
                            ' full length.
                            Select Case lg_Edition
                                Case 5
                                    Ws_ConCusRemarks = Mid(Ws_ConCusRemarks, 1, 1000)
                                Case 7
                                    Ws_ConCusRemarks = Mid(Ws_ConCusRemarks, 1, 500)
                                Case 4
                                    Ws_ConCusRemarks = Mid(Ws_ConCusRemarks, 1, 250)
                            End Select
                        End If

                        ' Values are joined into the SQL text inside single quotes. Type and
                        ' region IDs are written as 0, and the customer is stored as active.
                        Wl_CheckCount = .InsertStatement("INSERT INTO Customer (" & _
                                   "cusname," & _
                                   "cusContactPerson," & _
                                   "cusaddress," & _
                                   "custelno," & _
                                   "cusmobileno," & _
                                   "cusemail," & _
                                   "cuswebsite," & _
                                   "cusRemarks," & _
                                   "custype_usrcid, " & _
                                   " cusRegion_usrcID," & _
                                   "cusIsActive) VALUES('" & _
                                   Ws_ConCusName & "','" & _
                                   Ws_ConCusContactPerson & "','" & _
                                   Ws_ConCusAddress & "','" & _
                                   Ws_ConCusTelNo & "','" & _
                                   Ws_ConCusMobileNo & "','" & _
                                   Ws_ConCusEmail & "','" & _
                                   Ws_ConCusWebsite & "','" & _
                                   Ws_ConCusRemarks & "'," & _
                                   0 & "," & _
                                   0 & "," & _
                                   ClsValueParser.BooleanValue(True) & ")")


                        ' Delete only marks the row, so it stays in the collection and the For
                        ' Each can continue. Wi_RowLoop therefore still matches the position of
                        ' the row being enumerated.
                        ds_CustomerDetails.Tables(0).Rows(Wi_RowLoop).Delete()
                        Wi_RowLoop = Wi_RowLoop + 1
                        ' Stops after five inserts; the remaining rows wait for later ticks.
                        If Wi_RowLoop = 5 Then
                            Exit For
                        End If
                    Next
                    ' AcceptChanges removes the rows marked deleted, so the next tick starts from
                    ' the first unsaved row at index 0.
                    ds_CustomerDetails.AcceptChanges()
                    .CommitTransaction()
                    RowCount = ds_CustomerDetails.Tables(0).Rows.Count
                    ' Rows saved so far are the total minus the rows left. For example, 12 total
                    ' with 7 left gives 5.
                    RowCountTemp = Val(Wl_totalCount) - Val(RowCount)

                    If RowCount = 0 Then
                        lbluploadingstatus.Text = "Customer uploaded sucessfully"
                    Else
                        lbluploadingstatus.Text = "Uploading please wait :" & RowCountTemp & "/" & Wl_totalCount
                    End If

                    ' Re-arming the timer schedules the next batch. When none remain, the form
                    ' moves to its finished state.
                    If ds_CustomerDetails.Tables(0).Rows.Count > 0 Then
                        tmruploadcus.Enabled = True
                    Else
                        MsgBox("Customer uploaded sucessfully", MsgBoxStyle.Information, "QuotationTracker")
                        ' Clears the grid and leaves only New usable among the upload buttons, so
                        ' another upload starts through wp_New.
                        grdCustomer.DataSource = Nothing
                        btnSave.Enabled = False
                        btnImport.Enabled = False
                        lbluploadingstatus.Visible = True
                        lbluploadingstatus.ForeColor = Color.Black
                        btnNew.Enabled = True
                        btnUpload.Enabled = False
                        txtSelectFileName.Enabled = False
                    End If
                End If

            End With
        Catch ex As Exception
            ' Rolls back this batch, and RejectChanges un-marks the rows deleted in it, so they
            ' stay in the grid. The timer remains off and Save is enabled again; a retry through
            ' wp_Save counts only the rows still in the grid.
            TransCustomer.RollbackTransaction()
            If ds_CustomerDetails IsNot Nothing Then ds_CustomerDetails.RejectChanges()
            btnNew.Enabled = True
            btnSave.Enabled = True
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Stbuilder = Nothing
            datarow = Nothing
            Wl_CheckCount = Nothing
        End Try
    End Sub

    '*******************************************************************************
    'Purpose: To view Upload Customer Sample file
    'Inputs:  Nothing
    'Returns: Nothing
    'Modification history:
    '
    '   Date        Reason
    '   03/23/2013  Described
    '*******************************************************************************
    Private Sub btnuploadsample_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnuploadsample.Click
        Me.Cursor = Cursors.WaitCursor

        Try

            Dim CopyPath As String
            ' The template is opened from a fixed temp folder, which is created if absent.
            CopyPath = "C:\Temp\QuotationTracker"

            If Not Directory.Exists(CopyPath) Then
                ' Backslashes are swapped for the platform separator so CreateDirectory builds the
                ' nested path where '\' is not a separator. On Windows the path is unchanged.
                Directory.CreateDirectory(CopyPath.Replace("\"c, Path.DirectorySeparatorChar))
            End If

            Dim fileNameSourceFile As String
            fileNameSourceFile = CopyPath & "\Cusotmer Format.xls"

            ' Edition 5 takes the template from the application path; every other edition takes
            ' the base folder returned by wf_ReadINI.
            If lg_Edition = 5 Then
                ' File.Copy without an overwrite flag throws when the target exists, so an
                ' existing copy is deleted first. Both branches then copy the same file.
                If (File.Exists(fileNameSourceFile)) Then
                    File.Delete(CopyPath & "\Cusotmer Format.xls")
                    File.Copy(sl_ApplicationPath & "\Uploads\Cusotmer Format.xls", CopyPath & "\Cusotmer Format.xls")
                Else
                    File.Copy(sl_ApplicationPath & "\Uploads\Cusotmer Format.xls", CopyPath & "\Cusotmer Format.xls")
                End If
            Else
                If (File.Exists(fileNameSourceFile)) Then
                    File.Delete(CopyPath & "\Cusotmer Format.xls")
                    File.Copy(wf_ReadINI() & "\Uploads\Cusotmer Format.xls", CopyPath & "\Cusotmer Format.xls")
                Else
                    File.Copy(wf_ReadINI() & "\Uploads\Cusotmer Format.xls", CopyPath & "\Cusotmer Format.xls")
                End If
            End If
            ' Opens the copy just written, not the template under the install folder.
            wp_OpenExcelDoc(fileNameSourceFile)


        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    '*******************************************************************************
    'Purpose: To Open Excel File
    'Inputs: File path
    'Returns:None
    'Modification history:
    '
    ' Date        Reason
    ' 03/15/2010
    '*******************************************************************************
    Private Sub wp_OpenExcelDoc(ByVal File As String)

        Try
            Dim oprocess As New Process()
            Dim oStartInfo As New System.Diagnostics.ProcessStartInfo()
            oStartInfo.FileName = File
            ' With UseShellExecute the file opens, maximised, in whatever program the system
            ' associates with .xls.
            oStartInfo.UseShellExecute = True
            oStartInfo.WindowStyle = ProcessWindowStyle.Maximized
            oprocess.StartInfo = oStartInfo
            Process.Start(oStartInfo)
            oprocess.Dispose()
            oStartInfo = Nothing
            System.GC.Collect()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    
    '*******************************************************************************
    'Purpose: To view Upload Customer Sample file
    'Inputs:  Nothing
    'Returns: Nothing
    'Modification history:
    '
    '   Date        Reason
    '   09/22/2011  Described
    '*******************************************************************************
    Private Sub btnuploadformat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnuploadformat.Click
        Try
            wp_UploadFormat_Customer()
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Same copy-then-open steps as btnuploadsample_Click, but with QT-Customer.xls taken from the
    ''' application path whatever the edition. Ctrl+U also reaches it.
    ''' </summary>
    Private Sub wp_UploadFormat_Customer()
        Me.Cursor = Cursors.WaitCursor
        Dim CopyPath As String
        Dim fileNameSourceFile As String
        Try
            CopyPath = "C:\Temp\QuotationTracker"

            If Not Directory.Exists(CopyPath) Then
                Directory.CreateDirectory(CopyPath.Replace("\"c, Path.DirectorySeparatorChar)) ' nested folders where "\" is no separator (Mono)
            End If

            fileNameSourceFile = CopyPath & "\QT-Customer.xls"

            If (File.Exists(fileNameSourceFile)) Then
                File.Delete(CopyPath & "\QT-Customer.xls")
                File.Copy(sl_ApplicationPath & "\Uploads\QT-Customer.xls", CopyPath & "\QT-Customer.xls")
            Else
                File.Copy(sl_ApplicationPath & "\Uploads\QT-Customer.xls", CopyPath & "\QT-Customer.xls")
            End If


            wp_OpenExcelDoc(fileNameSourceFile)

        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' After the designer setup, the toolstrip is given ClsToolbarRenderer to draw it.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        TlStrip.Renderer = New ClsToolbarRenderer
    End Sub
    '*******************************************************************************
    'Purpose: Validates the upload customer file.
    'Inputs:  None.
    'Returns:  Nothing.
    'Modification history:
    '
    '   Date        Reason
    '   03/23/2013
    '*******************************************************************************
    Private Sub btnUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpload.Click
        Try
            ' An empty path, from never browsing or from a cancelled dialog, is flagged on the
            ' browse button through the error provider and stops here.
            If txtSelectFileName.Text = "" Then
                MsgBox("Please select the file", MsgBoxStyle.Critical, "QuotationTracker")
                epUploadcustomer.SetError(btnImport, "Please select the file")
                Exit Sub
            End If
            ' Order matters: headings are checked through Excel first, then the sheet is read into
            ' the grid, then the rows are checked. The final Save state comes from
            ' wf_DataValidation, overriding the True set inside wp_FillGrid.
            If wf_HeaderValidation() Then
                wp_FillGrid()
                If wf_DataValidation() Then
                    btnSave.Enabled = True
                Else
                    btnSave.Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Reads Sheet1 through the Jet OLE DB provider into a new DataSet, binds it to the grid and
    ''' applies the column styles and Error column.
    ''' </summary>
    Private Sub wp_FillGrid()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ost As New OpenFileDialog
            Dim ds_Excel As New DataSet()
            Dim Con_Excel As OleDbConnection
            Dim Da_Excel As OleDbDataAdapter
            Dim Com_Excel As OleDbCommand
            Dim Ls_sqlCon As String

            ' Extended Properties=Excel 8.0 reads .xls workbooks. By the provider's default the
            ' first row supplies the column names, which is why rows are later addressed as
            ' datarow("Name") and so on.
            Ls_sqlCon = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & txtSelectFileName.Text & ";Extended Properties=Excel 8.0;"
            Con_Excel = New OleDbConnection(Ls_sqlCon)
            Da_Excel = New OleDbDataAdapter
            Com_Excel = New OleDbCommand
            ds_Excel = New DataSet
            Com_Excel.Connection = Con_Excel
            ' Sheet1$ addresses the worksheet named Sheet1, the same sheet wf_HeaderValidation
            ' checked.
            Com_Excel.CommandText = "SELECT * FROM [Sheet1$]"

            Da_Excel.SelectCommand = Com_Excel
            Try
                ' Fill opens and closes the closed connection itself, so it is never opened
                ' explicitly here.
                Da_Excel.Fill(ds_Excel, "sheet1")
                grdCustomer.DataSource = ds_Excel
                ' DataMember picks the sheet1 table; the other methods reach it as Tables(0) since
                ' it is the only table in the DataSet.
                grdCustomer.DataMember = "sheet1"
                wp_AddTableStyles()

                ' Browsing stays locked once a file is loaded, until wp_New enables it again.
                btnImport.Enabled = False
                btnSave.Enabled = True
                ' An empty sheet still binds and shows only the headings before reporting "No data
                ' found". wf_DataValidation then passes because there are no rows to check.
                If ds_Excel.Tables(0).Rows.Count = 0 Then
                    MsgBox("No data found", MsgBoxStyle.Exclamation, "QuotationTracker")
                    Exit Try
                End If
            Catch Ex As Exception
                MsgBox(Ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Finally
                ost = Nothing
                Ls_sqlCon = Nothing
            End Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
End Class
