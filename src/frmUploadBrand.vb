Imports System.Data.OleDb
''' <summary>
''' Imports brand records from an .xls workbook into the Brand table. btnImport picks the path.
''' btnUpload first opens the workbook through Excel automation to check the Sheet1 header row. It
''' then loads the sheet through Jet OLE DB into a DataSet bound to grdBrand and marks rows that
''' lack a Name, enabling Save only when none do. Save does not insert directly: it records the
''' starting row count in wl_totalCount and starts tmrUpload. Each tick then inserts, commits and
''' removes up to five rows, and re-arms the timer until the grid's table is empty.
''' </summary>
Public Class frmUploadBrand

  ''' <summary>
  ''' Row count taken when saving starts. wp_SaveBatch subtracts the rows still left from it to show
  ''' progress as done/total.
  ''' </summary>
  Private wl_totalCount As Long

#Region "Form Event"

  ''' <summary>
  ''' The title is reapplied through gp_SetFormTitle every time the client area changes size, not
  ''' only once at load.
  ''' </summary>
  Private Sub frmUploadBrand_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
    Me.Cursor = Cursors.WaitCursor
    Try
      gp_SetFormTitle(Me, "Upload Brand")
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
    Me.Cursor = Cursors.Arrow
  End Sub

  ''' <summary>
  ''' Releases the go_frmUploadBrand reference so it no longer points at this closed instance.
  ''' </summary>
  Private Sub frmUploadBrand_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    Me.Cursor = Cursors.WaitCursor
    Try
      go_frmUploadBrand = Nothing
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
    Me.Cursor = Cursors.Arrow
  End Sub

  ''' <summary>
  ''' Escape asks before closing. Ctrl+N, Ctrl+S and Ctrl+U run the same routines as the New, Save
  ''' and format buttons, but only while that button is both enabled and visible. This way a
  ''' shortcut cannot save before validation has enabled btnSave, or during a running upload.
  ''' </summary>
  Private Sub frmUploadBrand_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    Dim wl_response As Long
    Try
      If e.KeyValue = Windows.Forms.Keys.Escape Then
        wl_response = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker")
        If wl_response = MsgBoxResult.Yes Then wp_Close()
      End If
      If e.Control = True Then
        ' KeyData holds the whole key combination, so Ctrl+Shift+S, for example, matches none of
        ' these cases.
        Select Case e.KeyData
          Case Keys.Control Or Keys.N
            If btnNew.Enabled = True And btnNew.Visible = True Then wp_New()
          Case Keys.Control Or Keys.S
            If btnSave.Enabled = True And btnSave.Visible = True Then wp_Save()
          Case Keys.Control Or Keys.U
            If btnuploadformat.Enabled = True And btnuploadformat.Visible = True Then wp_UploadFormat_Brand()
        End Select
      End If
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub

  ''' <summary>
  ''' Save starts disabled; only a successful pass through btnUpload_Click turns it on.
  ''' </summary>
  Private Sub frmUploadBrand_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    Me.Cursor = Cursors.WaitCursor
    Try
      Me.Icon = My.Resources.ST_Bg_Icon
      Me.Text = ""
      lbluploadingstatus.Text = ""
      lblWarning.Text = "Warning!!! Upload supports predefined format as prescribed by Galbetia. For more details visit www.galbetia.com OR contact support@galbetia.com."
      txtSelectFileName.Text = ""
      btnImport.Focus()
      btnSave.Enabled = False
      wp_SetIcon()
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    Finally
      Me.Cursor = Cursors.Arrow
    End Try
  End Sub


  ''' <summary>
  ''' Sets the toolstrip icon image and its tooltip.
  ''' </summary>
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

  Public Sub New()
    ' This call is required by the Windows Form Designer.
    InitializeComponent()
    ' Replaces the default toolstrip drawing with ClsToolbarRenderer; it must come after
    ' InitializeComponent, which creates TlStrip.
    TlStrip.Renderer = New ClsToolbarRenderer
    ' Add any initialization after the InitializeComponent() call.

  End Sub

  Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
    Me.Cursor = Cursors.WaitCursor
    Try
      wp_Close()
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
    Me.Cursor = Cursors.Arrow
  End Sub

  ''' <summary>
  ''' Shared by the Close button and the Escape key so both go through the same FormClosed handling.
  ''' </summary>
  Private Sub wp_Close()
    Try
      Me.Close()
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub

  ''' <summary>
  ''' The dialog result is not checked. On Cancel, FileName stays an empty string, which clears the
  ''' textbox, and btnUpload_Click then stops at its empty-path check.
  ''' </summary>
  Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
    Me.Cursor = Cursors.WaitCursor
    Dim strFileName As String
    Dim ofdFileImport As New OpenFileDialog
    Try
      ofdFileImport.Filter = "Excel Document (*.xls)|*.xls"
      ofdFileImport.ShowDialog()
      strFileName = ofdFileImport.FileName.ToString
      txtSelectFileName.Text = strFileName
      ' Removes any "Please select the file" marker left by an earlier Upload attempt.
      errUpload.SetError(btnImport, "")
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
    Me.Cursor = Cursors.Arrow
  End Sub

  Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
    Try
      wp_New()
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub

  ''' <summary>
  ''' Returns the form to its starting state: no grid data, Import and Upload enabled, Save
  ''' disabled, and the status label cleared and set back to red.
  ''' </summary>
  Private Sub wp_New()
    Me.Cursor = Cursors.WaitCursor
    Try
      txtSelectFileName.Text = ""
      lbluploadingstatus.ForeColor = Color.Red
      grdBrand.DataSource = Nothing
      btnImport.Enabled = True
      btnSave.Enabled = False
      btnImport.Focus()
      lbluploadingstatus.Text = ""
      btnUpload.Enabled = True
      errUpload.SetError(btnImport, "")
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
    Me.Cursor = Cursors.Arrow
  End Sub

  ''' <summary>
  ''' Order matters here. The header check reads row 1 through Excel before the OLE DB load, because
  ''' the load and wp_AddTableStyles rely on those nine column names. wp_FillGrid enables Save by
  ''' itself, so the row check that follows decides the final state.
  ''' </summary>
  Private Sub btnUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpload.Click
    Me.Cursor = Cursors.WaitCursor
    Try
      ' Exit Try skips the checks but still reaches the cursor reset below.
      If txtSelectFileName.Text = "" Then
        MsgBox("Please select the file", MsgBoxStyle.Exclamation, "QuotationTracker")
        errUpload.SetError(btnImport, "Please select the file")
        Exit Try
      End If
      ' A False result has already been reported by wf_ValidateHeader, so the grid is left as it
      ' was.
      If wf_ValidateHeader() Then
        wp_FillGrid()
        If wf_ValidateData() = True Then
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
  ''' Reads the worksheet named Sheet1 through Jet 4.0 with Excel 8.0 properties, which handle the
  ''' .xls format. By default Jet takes the first sheet row as column names, which is why later code
  ''' can index rows by "Name", "ContactPerson" and so on. Fill opens and closes the connection
  ''' itself.
  ''' </summary>
  Private Sub wp_FillGrid()
    Me.Cursor = Cursors.WaitCursor
    Dim ofdFileImport As New OpenFileDialog
    Dim dts As New DataSet
    Try
     Dim stConnString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & txtSelectFileName.Text & ";Extended Properties=Excel 8.0;"
     Dim cnConnection As New OleDbConnection(stConnString)
      Dim adDataAdapter As New OleDbDataAdapter()
      Dim cmdCommand As New OleDbCommand()
      Dim ds As New DataSet()
      cmdCommand.Connection = cnConnection
      cmdCommand.CommandText = "SELECT * FROM [Sheet1$]"
      adDataAdapter.SelectCommand = cmdCommand
      Try       
        ' The table is named "sheet1" in the DataSet, and DataMember points the grid at it. Other
        ' methods reach it as Tables(0).
        adDataAdapter.Fill(ds, "sheet1")
        grdBrand.DataSource = ds
        grdBrand.DataMember = "sheet1"
        wp_AddTableStyles()
        btnImport.Enabled = False
        btnSave.Enabled = True     
        ' An empty sheet still leaves the grid bound and Save enabled here. wf_ValidateData passes
        ' with no rows, so wp_Save is the point that reports "No data found".
        If ds.Tables(0).Rows.Count = 0 Then MsgBox("No data found", MsgBoxStyle.Exclamation, "QuotationTracker")
      Catch ex As Exception
        MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
      Finally
        ofdFileImport = Nothing
        stConnString = Nothing
      End Try
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
    Me.Cursor = Cursors.Arrow
  End Sub

  ''' <summary>
  ''' Adds an Error column to the loaded table and sets header text, widths and read-only for each
  ''' grid column. The grid generates its columns from the table, so the new Error column lands at
  ''' index 9 only when the sheet supplied exactly nine columns, which the header check covers for
  ''' columns 1 to 9.
  ''' </summary>
  Private Sub wp_AddTableStyles()
    Try
      grdBrand.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)
      Dim dsData As DataSet = grdBrand.DataSource
      dsData.Tables(0).Columns.Add("Error")
      ' Sets every row to Unchanged. This is the baseline that RejectChanges in wp_SaveBatch
      ' returns to.
      dsData.AcceptChanges()
      With grdBrand
        .Columns(0).HeaderText = "Name"
        .Columns(0).ReadOnly = True
        .Columns(0).Resizable = DataGridViewTriState.True
        .Columns(0).Width = 150
        .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        .Columns(1).HeaderText = "Contact Person"
        .Columns(1).ReadOnly = True
        .Columns(1).Resizable = DataGridViewTriState.True
        .Columns(1).Width = 150
        .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        .Columns(2).HeaderText = "Address"
        .Columns(2).ReadOnly = True
        .Columns(2).Resizable = DataGridViewTriState.True
        .Columns(2).Width = 180
        .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        .Columns(3).HeaderText = "Telephone No"
        .Columns(3).ReadOnly = True
        .Columns(3).Resizable = DataGridViewTriState.True
        .Columns(3).Width = 120
        .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        .Columns(4).HeaderText = "Mobile No"
        .Columns(4).ReadOnly = True
        .Columns(4).Resizable = DataGridViewTriState.True
        .Columns(4).Width = 150
        .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        .Columns(5).HeaderText = "Fax No"
        .Columns(5).ReadOnly = True
        .Columns(5).Resizable = DataGridViewTriState.True
        .Columns(5).Width = 100
        .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        .Columns(6).HeaderText = "Email"
        .Columns(6).ReadOnly = True
        .Columns(6).Resizable = DataGridViewTriState.True
        .Columns(6).Width = 100
        .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        .Columns(7).HeaderText = "Website"
        .Columns(7).ReadOnly = True
        .Columns(7).Resizable = DataGridViewTriState.True
        .Columns(7).Width = 100
        .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        .Columns(8).HeaderText = "Notes"
        .Columns(8).ReadOnly = True
        .Columns(8).Resizable = DataGridViewTriState.True
        .Columns(8).Width = 100
        .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        .Columns(9).HeaderText = "Error"
        .Columns(9).Visible = True
        .Columns(9).ReadOnly = True
        .Columns(9).Resizable = DataGridViewTriState.True
        .Columns(9).Width = 450
        .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
      End With
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub

  ''' <summary>
  ''' Writes "Please enter Name" into the Error cell of each row whose Name cell came back as
  ''' DBNull, as Jet returns empty cells. It returns False if any row was marked and True otherwise,
  ''' including when there are no rows. If an exception occurs, the function falls through and
  ''' returns False, its default value.
  ''' </summary>
  Private Function wf_ValidateData() As Boolean
    Dim rowNum As Integer = 2
    Dim blnFlag As Boolean
    Try
      Dim dsData As DataSet = grdBrand.DataSource
      blnFlag = True
      For Each row As DataRow In dsData.Tables(0).Rows
        If IsDBNull(row("Name")) Then
          row("Error") = "Please enter Name"
          blnFlag = False
        End If
        rowNum += 1
      Next
      Return blnFlag
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try

  End Function

  ''' <summary>
  ''' Opens the workbook in a hidden Excel instance and compares cells A1 to I1 against the nine
  ''' expected names, in order and as exact text. It stops at the first mismatch with a message
  ''' naming the found and expected header. A missing sheet, a mismatch or any exception returns
  ''' False; only a full match returns True.
  ''' </summary>
  Private Function wf_ValidateHeader() As Boolean

    Dim strFileName As String
    Dim xlsApplication As Microsoft.Office.Interop.Excel.Application
    Dim xlsWorkBook As Microsoft.Office.Interop.Excel.Workbook
    Dim xlsWorkSheet As Microsoft.Office.Interop.Excel.Worksheet
    Dim objValue As Object
    Try
      strFileName = txtSelectFileName.Text
      xlsApplication = New Microsoft.Office.Interop.Excel.ApplicationClass
      xlsWorkBook = xlsApplication.Workbooks.Open(strFileName)
      Try
        ' Looking up a sheet name that does not exist throws. The nested Catch turns that into a
        ' specific message, and the Finally below still closes Excel.
        xlsWorkSheet = xlsWorkBook.Worksheets("Sheet1")
      Catch Ex As Exception
        MsgBox("Please Check The Excel Sheet Name", MsgBoxStyle.Critical, "QuotationTracker")
        Return False
      End Try
      objValue = xlsWorkSheet.Cells(1, 1).Value
      ' An empty header cell gives Nothing, which fails this comparison and shows as an empty
      ' string in the message.
      If objValue <> "Name" Then
        MsgBox("Please correct the Header Name From  " & objValue & " To Name", MsgBoxStyle.Critical, "QuotationTracker")
        Return False
      End If
      objValue = xlsWorkSheet.Cells(1, 2).Value
      If objValue <> "ContactPerson" Then
        MsgBox("Please correct the Header Name From  " & objValue & " To ContactPerson", MsgBoxStyle.Critical, "QuotationTracker")
        Return False
      End If
      objValue = xlsWorkSheet.Cells(1, 3).Value
      If objValue <> "Address" Then
        MsgBox("Please correct the Header Name From  " & objValue & " To Address", MsgBoxStyle.Critical, "QuotationTracker")
        Return False
      End If
      objValue = xlsWorkSheet.Cells(1, 4).Value
      If objValue <> "TelephoneNo" Then
        MsgBox("Please correct the Header Name From  " & objValue & " To TelephoneNo", MsgBoxStyle.Critical, "QuotationTracker")
        Return False
      End If
      objValue = xlsWorkSheet.Cells(1, 5).Value
      If objValue <> "MobileNo" Then
        MsgBox("Please correct the Header Name From  " & objValue & " To MobileNo", MsgBoxStyle.Critical, "QuotationTracker")
        Return False
      End If
      objValue = xlsWorkSheet.Cells(1, 6).Value
      If objValue <> "FaxNo" Then
        MsgBox("Please correct the Header Name From  " & objValue & " To FaxNo", MsgBoxStyle.Critical, "QuotationTracker")
        Return False
      End If
      objValue = xlsWorkSheet.Cells(1, 7).Value
      If objValue <> "Email" Then
        MsgBox("Please correct the Header Name From  " & objValue & " To Email", MsgBoxStyle.Critical, "QuotationTracker")
        Return False
      End If
      objValue = xlsWorkSheet.Cells(1, 8).Value
      If objValue <> "Website" Then
        MsgBox("Please correct the Header Name From  " & objValue & " To Website", MsgBoxStyle.Critical, "QuotationTracker")
        Return False
      End If
      objValue = xlsWorkSheet.Cells(1, 9).Value
      If objValue <> "Notes" Then
        MsgBox("Please correct the Header Name From  " & objValue & " To Notes", MsgBoxStyle.Critical, "QuotationTracker")
        Return False
      End If
      Return True
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    Finally
      strFileName = Nothing
      xlsWorkSheet = Nothing
      ' The workbook is closed before Excel is told to quit, and each reference is cleared so the
      ' collection below can release the COM objects.
      If xlsWorkBook IsNot Nothing Then xlsWorkBook.Close()
      xlsWorkBook = Nothing
      If xlsApplication IsNot Nothing Then xlsApplication.Quit()
      xlsApplication = Nothing
      ' Collecting and then waiting for finalizers releases the runtime wrappers around the Excel
      ' objects, so the Excel process can exit instead of lingering.
      GC.Collect()
      GC.WaitForPendingFinalizers()
    End Try
  End Function

  Private Sub btnuploadformat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnuploadformat.Click
    Try
      wp_UploadFormat_Brand()
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub

  ''' <summary>
  ''' Copies the QT-Brand.xls template from the application's Uploads folder into a fixed temp
  ''' folder and opens it for the user to fill in. The folder is created if missing. An existing
  ''' copy is deleted first because File.Copy without the overwrite flag throws when the target
  ''' exists. If that copy is still open in Excel, the delete throws and the error is shown.
  ''' </summary>
  Private Sub wp_UploadFormat_Brand()
    Me.Cursor = Cursors.WaitCursor
    Try
      Dim strFolderPath As String
      strFolderPath = "C:\Temp\QuotationTracker"
      Dim strFileName As String
      If Not System.IO.Directory.Exists(strFolderPath) Then
        System.IO.Directory.CreateDirectory(strFolderPath.Replace("\"c, IO.Path.DirectorySeparatorChar))
      End If
      strFileName = strFolderPath & "\QT-Brand.xls"
      If System.IO.File.Exists(strFileName) Then
        System.IO.File.Delete(strFolderPath & "\QT-Brand.xls")
        System.IO.File.Copy(sl_ApplicationPath & "\Uploads\QT-Brand.xls", strFolderPath & "\QT-Brand.xls")
      Else
        System.IO.File.Copy(sl_ApplicationPath & "\Uploads\QT-Brand.xls", strFolderPath & "\QT-Brand.xls")
      End If
      wp_OpenExcelDoc(strFileName)
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
    Me.Cursor = Cursors.Arrow
  End Sub

  ''' <summary>
  ''' With UseShellExecute set, the path opens in whatever program Windows associates with .xls
  ''' files, in a maximized window.
  ''' </summary>
  Private Sub wp_OpenExcelDoc(ByVal File As String)
    Try
      Dim openDoc As New Process
      Dim openDocInfo As New ProcessStartInfo
      openDocInfo.FileName = File
      openDocInfo.UseShellExecute = True
      openDocInfo.WindowStyle = ProcessWindowStyle.Maximized
      openDoc.StartInfo = openDocInfo
      Diagnostics.Process.Start(openDocInfo)
      openDoc.Dispose()
      openDocInfo = Nothing
      GC.Collect()
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub

  Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
    Me.Cursor = Cursors.WaitCursor
    Try
      wp_Save()
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
    Me.Cursor = Cursors.Arrow
  End Sub
 
  ''' <summary>
  ''' License type 1 is refused with the message above, and no rows are touched. Otherwise nothing
  ''' is inserted here: the total is recorded, New, Save and Upload are disabled for the run, and
  ''' the timer is started. Inserting then happens a batch per tick, so the form can repaint the
  ''' progress label between batches.
  ''' </summary>
  Private Sub wp_Save()

    Me.Cursor = Cursors.WaitCursor
    Try
      If lg_LicenseType = 1 Then
        MsgBox("Upload option is not available in Trial Edition." + vbCrLf + _
               "Upload option would be enabled on purchase of license" + vbCrLf + _
               "Contact Galbetia or mail us at sales@galbetia.com for more details", MsgBoxStyle.Critical, "QuotationTracker")
        btnUpload.Enabled = True
        Exit Sub
      End If
      wl_totalCount = grdBrand.RowCount
      ' RowCount is the grid's row count, so an empty sheet that passed validation ends here.
      If wl_totalCount = 0 Then
        MsgBox("No data found", MsgBoxStyle.Exclamation, "QuotationTracker")
      Else
        lbluploadingstatus.Visible = True
        lbluploadingstatus.Text = "Uploading please wait :0/" & wl_totalCount
        btnNew.Enabled = False
        tmrUpload.Enabled = True
        btnSave.Enabled = False
        btnUpload.Enabled = False
      End If
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
    Me.Cursor = Cursors.Arrow
  End Sub

  ''' <summary>
  ''' Each tick hands off to wp_SaveBatch, which turns the timer off and on itself.
  ''' </summary>
  Private Sub tmrUpload_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrUpload.Tick
    Me.Cursor = Cursors.WaitCursor
    Try
      wp_SaveBatch()
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
    Me.Cursor = Cursors.Arrow
  End Sub

  ''' <summary>
  ''' Inserts the first rows of the bound table, up to five per call, within one transaction. Each
  ''' row's nine fields become "" when DBNull; otherwise they pass through ReplaceSpecialChr and are
  ''' cut to a maximum length. For 12 rows: the first call leaves 7 and shows 5/12, the second
  ''' leaves 2 and shows 10/12, and the third inserts the last two and reports success.
  ''' </summary>
  Private Sub wp_SaveBatch()
    Me.Cursor = Cursors.WaitCursor
    Dim Transcation As New clsDataStore.Access.Transaction
    Dim intCommit As Integer
    Dim index As Integer = 0
    Dim wl_rowCount, wl_remainingCount As Long
    Dim dsData As DataSet
    Dim row As DataRow
    Dim Name, contactPerson, Address, TelephoneNo, MobileNo, FaxNo, Email, Website, Notes As String

    Try
      dsData = grdBrand.DataSource
      ' The timer is stopped before any work so no further tick runs this batch logic while it is
      ' in progress. It is switched back on only if rows remain.
      tmrUpload.Enabled = False
      If grdBrand.RowCount > 0 Then
        Transcation.BeginTransaction()
        For Each row In dsData.Tables(0).Rows
          If IsDBNull(row("Name")) Then
            Name = ""
          Else
            Name = row("Name")
            Name = ReplaceSpecialChr(Name)
            ' Mid with start 1 keeps at most the first 100 characters; shorter values pass through
            ' unchanged. The other fields follow the same pattern with their own limits.
            Name = Mid(Name, 1, 100)   ' * Galbetia4 - 100
          End If
          If IsDBNull(row("ContactPerson")) Then
            contactPerson = ""
          Else
            contactPerson = row("ContactPerson")
            contactPerson = ReplaceSpecialChr(contactPerson)
            contactPerson = Mid(contactPerson, 1, 100) ' * Galbetia4 - 100
          End If
          If IsDBNull(row("Address")) Then
            Address = ""
          Else
            Address = row("Address")
            Address = ReplaceSpecialChr(Address)
            Address = Mid(Address, 1, 250)    ' * Galbetia4 - 250
          End If
          If IsDBNull(row("TelephoneNo")) Then
            TelephoneNo = ""
          Else
            TelephoneNo = row("TelephoneNo")
            TelephoneNo = ReplaceSpecialChr(TelephoneNo)
            TelephoneNo = Mid(TelephoneNo, 1, 250) ' * Galbetia4 - 250
          End If
          If IsDBNull(row("MobileNo")) Then
            MobileNo = ""
          Else
            MobileNo = row("MobileNo")
            MobileNo = ReplaceSpecialChr(MobileNo)
            MobileNo = Mid(MobileNo, 1, 250) ' * Galbetia4 - 250
          End If
          If IsDBNull(row("FaxNo")) Then
            FaxNo = ""
          Else
            FaxNo = row("FaxNo")
            FaxNo = ReplaceSpecialChr(FaxNo)
            FaxNo = Mid(FaxNo, 1, 25)      ' * Galbetia4 - 25
          End If
          If IsDBNull(row("Email")) Then
            Email = ""
          Else
            Email = row("Email")
            Email = ReplaceSpecialChr(Email)
            Email = Mid(Email, 1, 250)       ' * Galbetia4 - 250
          End If
          If IsDBNull(row("Website")) Then
            Website = ""
          Else
            Website = row("Website")
            Website = ReplaceSpecialChr(Website)
            Website = Mid(Website, 1, 50)   ' * Galbetia4 - 50
          End If
          If IsDBNull(row("Notes")) Then
            Notes = ""
          Else
            Notes = row("Notes")
            Notes = ReplaceSpecialChr(Notes)
            ' The Notes limit depends on lg_Edition: 250 for 4, 500 for 7 and 1000 for 5. Any
            ' other edition value leaves Notes at full length.
            Select Case lg_Edition
              Case 4
                Notes = Mid(Notes, 1, 250)
              Case 7
                Notes = Mid(Notes, 1, 500)
              Case 5
                Notes = Mid(Notes, 1, 1000)
            End Select
          End If

          ' Builds one INSERT per row with the cleaned field values in single quotes. bndIsActive
          ' takes whatever ClsValueParser.BooleanValue(True) produces, so every uploaded brand
          ' starts active.
          intCommit = Transcation.InsertStatement("INSERT INTO Brand (bndName, bndContactPerson, bndAddress, bndTelephone, bndMobileNo, bndFaxNo, bndEmail, bndWebsite, bndNotes, bndIsActive) VALUES ('" & _
                           Name & "','" & _
                           contactPerson & "','" & _
                           Address & "', " & _
                           "'" & TelephoneNo & "','" & MobileNo & "','" & _
                           FaxNo & "'," & _
                           "'" & Email & "','" & Website & "','" & _
                           Notes & "'," & _
                           ClsValueParser.BooleanValue(True) & ")")

          ' Delete on an Unchanged row only marks it Deleted and does not remove it. So the For
          ' Each enumeration is not disturbed, and index keeps matching the current row's
          ' position.
          dsData.Tables(0).Rows(index).Delete()
          index = index + 1
          ' Five rows per tick is the batch size; raising it lengthens each transaction and the
          ' time the form is unresponsive per tick.
          If index = 5 Then Exit For
        Next row
        ' AcceptChanges physically removes the rows marked Deleted. The next call therefore starts
        ' again at row 0, which is the first row not yet inserted.
        dsData.AcceptChanges()
        Transcation.CommitTransaction()
        wl_rowCount = dsData.Tables(0).Rows.Count
        ' The total minus the rows left gives the number already inserted. For example, 12 minus 7
        ' gives the 5 in "5/12".
        wl_remainingCount = Val(wl_totalCount) - Val(wl_rowCount)
        If wl_rowCount = 0 Then
          lbluploadingstatus.Text = "Brand uploaded sucessfully"
        Else
          lbluploadingstatus.Text = "Uploading please wait :" & wl_remainingCount & "/" & wl_totalCount
        End If
        If dsData.Tables(0).Rows.Count > 0 Then
          tmrUpload.Enabled = True
        Else
          ' With every row inserted, the grid is unbound and only New stays usable. The file box
          ' is disabled until wp_New runs.
          MsgBox("Brand uploaded sucessfully", MsgBoxStyle.Information, "QuotationTracker")
          grdBrand.DataSource = Nothing
          btnSave.Enabled = False
          btnImport.Enabled = False
          lbluploadingstatus.Visible = True
          lbluploadingstatus.ForeColor = Color.Black
          btnNew.Enabled = True
          btnUpload.Enabled = False
          txtSelectFileName.Enabled = False
        End If
      End If
    Catch ex As Exception
      ' Rolling back undoes this batch's inserts. RejectChanges turns the rows marked Deleted in
      ' this batch back to Unchanged, so a new Save starts from those same rows. The timer stays
      ' off, so Save must be pressed again.
      Transcation.RollbackTransaction()
      If dsData IsNot Nothing Then dsData.RejectChanges()
      btnNew.Enabled = True
      btnSave.Enabled = True
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    Finally
      row = Nothing
      intCommit = Nothing
    End Try

    Me.Cursor = Cursors.Arrow
  End Sub

#End Region

#Region "Controls Event"

#End Region

#Region "Others"

#End Region

End Class
