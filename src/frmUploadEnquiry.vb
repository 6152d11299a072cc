Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinDock
Imports System.Windows.Forms
Imports System.Windows.Forms.DockStyle
Imports System.Xml.XPath
Imports System.Drawing
Imports System.IO
Imports System.Data.SqlClient
Imports System.Data
Imports clsDataStore
Imports System.Data.OleDb
Imports Microsoft.Office.Interop

''' <summary>
''' Loads enquiry rows from the "Sheet1" worksheet of an .xls file, shows them in grdEnquiry, and
''' inserts them into the Enquiry table in small timed batches. btnImport puts the path into
''' txtSelectFileName, and btnUpload_Click reads it from there. The header row is checked through
''' Excel automation against the column positions that wp_SetControlEdition sets, so that method
''' must run first. The rows are then read through Jet OLE DB into a DataSet bound to the grid, and
''' wf_DataValidation marks rows that have no Name. wp_Save gets the employee and team from
''' frmUploadLeadDetails and starts Tmrupload; each tick inserts up to five rows in one transaction
''' until the DataSet is empty. CallingFrm ("My", "Team" or "Organization") picks the rights module,
''' layout, title, icon and which ObjectForm reference is cleared on closing.
''' </summary>
Public Class frmUploadEnquiry

    ''' <summary>
    ''' Rights flags filled by wp_CheckRightsOnLoad through wf_CheckModuleRights; they decide the
    ''' starting Enabled state of New, Save and Import.
    ''' </summary>
    Private bw_Add As Boolean
    Private bw_Modify As Boolean
    Private bw_Delete As Boolean

    ''' <summary>
    ''' Employee and team written into every INSERT in wp_SaveBatch; the combo handlers set them,
    ''' and wp_Save overwrites both with whatever frmUploadLeadDetails returns.
    ''' </summary>
    Private wl_EmpID As Long
    Private wl_TeamID As Long
    ''' <summary>
    ''' Backing field for CallingFrm; every Select Case in the form compares it with "My", "Team" or
    ''' "Organization", and any other value matches no branch.
    ''' </summary>
    Private ls_callingfrm As String
    ''' <summary>
    ''' Must be set before the form loads, because the Load handler reaches wp_SetControlEdition,
    ''' wp_SetIcon and wp_CheckRightsOnLoad, which all branch on it.
    ''' </summary>
    Public Property CallingFrm() As String
        Get
            Return ls_callingfrm
        End Get
        Set(ByVal value As String)
            ls_callingfrm = value
        End Set
    End Property

#Region "Upload structure"

    ''' <summary>
    ''' 1-based worksheet column numbers used as Cells(1, n) indexes in wp_HeaderValidation; they
    ''' hold no useful value until wp_SetControlEdition assigns 1 to 8.
    ''' </summary>
    Private ow_ExcelColumn As sExcelUploadColumn
    ''' <summary>
    ''' Grid row count captured when the upload starts; wp_SaveBatch uses it as the denominator of
    ''' the progress text and subtracts the remaining rows from it.
    ''' </summary>
    Private Wl_totalCount As Long
    ''' <summary>
    ''' One field per expected header; only wf_HeaderValidation reads it, while wp_Fillgrid uses
    ''' SELECT *, so the sheet's physical column order is what the grid gets.
    ''' </summary>
    Structure sExcelUploadColumn
        Dim CustomerName As Integer
        Dim ContactPersonName As Integer
        Dim Address As Integer
        Dim TelephoneNo As Integer
        Dim MobileNo As Integer
        Dim Email As Integer
        Dim Website As Integer
        Dim EnquiryRemarks As Integer
    End Structure
#End Region

#Region "Enquiry upload"
    ''' <summary>
    ''' Check the header is valid or not of uploaded file.
    ''' </summary>
    ''' <returns>Return true if uploaded file header are valid otherwise false</returns>
    ''' <remarks></remarks>
    Private Function wf_HeaderValidation() As Boolean
        ' Reads row 1 directly through a separate Excel instance instead of Jet, so each
        ' mismatched header can be named in the message before any data is loaded.
        Dim ls_FileName As String
        Dim WbExcel As Excel.Workbook = Nothing
        Dim AppXL As Excel.Application = Nothing
        Dim WsExcel As Excel.Worksheet = Nothing
        Dim lvt_MaxCols As Object
        Try
            ls_FileName = txtSelectFileName.Text
            ' The Excel process created here is closed and quit in the outer Finally on every
            ' path, including the early Exit Function calls, which still run Finally.
            AppXL = New Excel.Application
            WbExcel = AppXL.Workbooks.Open(ls_FileName)
            ' Worksheets.Item throws when no sheet has that name; the inner Catch turns it into a
            ' specific message and returns False, and the outer Finally still releases Excel.
            Try
                WsExcel = WbExcel.Worksheets.Item("Sheet1")
            Catch ex As Exception
                MsgBox("Please Check The Excel Sheet Name", MsgBoxStyle.Critical, "QuotationTracker")
                wf_HeaderValidation = False
                Exit Function
            End Try

            ' Each check compares one header cell with a fixed text and stops at the first
            ' mismatch, so later headers are not checked. For example, "Phone" in column 4
            ' produces "correct the Header Name From Phone To TelephoneNo".
            lvt_MaxCols = WsExcel.Cells(1, ow_ExcelColumn.CustomerName).Value
            If lvt_MaxCols <> "Name" Then
                MsgBox("Please correct the Header Name From  " & lvt_MaxCols & " To Name", MsgBoxStyle.Critical, "QuotationTracker")
                wf_HeaderValidation = False
                Exit Function
            End If

            lvt_MaxCols = WsExcel.Cells(1, ow_ExcelColumn.ContactPersonName).Value
            If lvt_MaxCols <> "ContactPerson" Then
                MsgBox("Please correct the Header Name From  " & lvt_MaxCols & " To ContactPerson", MsgBoxStyle.Critical, "QuotationTracker")
                wf_HeaderValidation = False
                Exit Function
            End If

            lvt_MaxCols = WsExcel.Cells(1, ow_ExcelColumn.Address).Value
            If lvt_MaxCols <> "Address" Then
                MsgBox("Please correct the Header Name From  " & lvt_MaxCols & " To Address", MsgBoxStyle.Critical, "QuotationTracker")
                wf_HeaderValidation = False
                Exit Function
            End If

            lvt_MaxCols = WsExcel.Cells(1, ow_ExcelColumn.TelephoneNo).Value
            If lvt_MaxCols <> "TelephoneNo" Then
                MsgBox("Please correct the Header Name From  " & lvt_MaxCols & " To TelephoneNo", MsgBoxStyle.Critical, "QuotationTracker")
                wf_HeaderValidation = False
                Exit Function
            End If

            lvt_MaxCols = WsExcel.Cells(1, ow_ExcelColumn.MobileNo).Value
            If lvt_MaxCols <> "MobileNo" Then
                MsgBox("Please correct the Header Name From  " & lvt_MaxCols & " To MobileNo", MsgBoxStyle.Critical, "QuotationTracker")
                wf_HeaderValidation = False
                Exit Function
            End If

            lvt_MaxCols = WsExcel.Cells(1, ow_ExcelColumn.Email).Value
            If lvt_MaxCols <> "Email" Then
                MsgBox("Please correct the Header Name From  " & lvt_MaxCols & " To Email", MsgBoxStyle.Critical, "QuotationTracker")
                wf_HeaderValidation = False
                Exit Function
            End If

            lvt_MaxCols = WsExcel.Cells(1, ow_ExcelColumn.Website).Value
            If lvt_MaxCols <> "Website" Then
                MsgBox("Please correct the Header Name From  " & lvt_MaxCols & " To Website", MsgBoxStyle.Critical, "QuotationTracker")
                wf_HeaderValidation = False
                Exit Function
            End If

            ' The remarks column must be headed "Notes"; that name is also the grid's
            ' DataPropertyName and the field wp_SaveBatch reads into enqRemarks.
            lvt_MaxCols = WsExcel.Cells(1, ow_ExcelColumn.EnquiryRemarks).Value
            If lvt_MaxCols <> "Notes" Then
                MsgBox("Please correct the Header Name From  " & lvt_MaxCols & " To Notes", MsgBoxStyle.Critical, "QuotationTracker")
                wf_HeaderValidation = False
                Exit Function
            End If

            ' Reached only when all eight headers match. Any exception goes to the Catch, where
            ' the result is never assigned and so stays False.
            wf_HeaderValidation = True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        Finally
            ' Clears the COM references, closes the workbook and quits Excel; the forced
            ' collection and finalizer wait let the runtime release the COM wrappers so the Excel
            ' process can end.
            WsExcel = Nothing
            If WbExcel IsNot Nothing Then
                WbExcel.Close()
            End If
            WbExcel = Nothing
            If AppXL IsNot Nothing Then
                AppXL.Quit()
            End If
            AppXL = Nothing
            ls_FileName = Nothing
            GC.Collect()
            GC.WaitForPendingFinalizers()

        End Try
    End Function
#End Region
#Region "grid"

    ''' <summary>
    ''' Check all the cells value of the grid.
    ''' </summary>
    ''' <returns>Check all data values of the grid are nonblank </returns>
    ''' <remarks></remarks>
    Private Function wf_DataValidation() As Boolean
        Dim ldrw_row As DataRow
        Dim li_i As Integer = 2
        Dim lb_Field As Boolean
        Dim lds_dataset As DataSet

        Try
            ' The grid is bound to the DataSet that wp_Fillgrid builds; its first table holds the
            ' sheet rows and the Error column added by wp_AddTableStyles.
            lds_dataset = CType(grdEnquiry.DataSource, DataSet)

            lb_Field = True
            ' Only Name is required. Every row is scanned, so each row without a Name gets its
            ' message in Error, not just the first; any exception shows a message and returns
            ' False.
            For Each ldrw_row In lds_dataset.Tables(0).Rows
                If IsDBNull(ldrw_row.Item("Name")) Then
                    ldrw_row.Item("Error") = "Please enter Name"
                    lb_Field = False
                End If

                li_i = li_i + 1
            Next
            Return lb_Field

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Function

#End Region

#Region "Check Rights on Load"
    ''' <summary>
    ''' Checks which selection are to be diabled based on the rights
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_CheckRightsOnLoad()
        Try
            ' A profile ID of -1 skips every rights check and leaves the buttons as they are; the
            ' Load handler disables Save afterwards anyway.
            If gl_ProfileID = -1 Then
                Exit Sub
            End If

            ' The module number given to wf_CheckModuleRights depends on the caller (58, 81 or
            ' 20); an unknown caller leaves the three flags at their current values.
            Select Case CallingFrm
                Case "My"
                    wf_CheckModuleRights(58, bw_Add, bw_Modify, bw_Delete)
                Case "Team"
                    wf_CheckModuleRights(81, bw_Add, bw_Modify, bw_Delete)
                Case "Organization"
                    wf_CheckModuleRights(20, bw_Add, bw_Modify, bw_Delete)
            End Select

            ' setting rights
            If bw_Add = False Then
                btnNew.Enabled = False
                btnSave.Enabled = False
                btnImport.Enabled = False
            ElseIf bw_Add = True Then
                btnNew.Enabled = True
                btnSave.Enabled = True
                btnImport.Enabled = True
            End If

            ' This block changes Save only when both flags agree. With Add True and Modify False,
            ' Save keeps the Enabled state set by the block above, which is True.
            If bw_Modify = False And bw_Add = False Then
                btnSave.Enabled = False
            ElseIf bw_Modify = True And bw_Add = True Then
                btnSave.Enabled = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region

#Region "Grid Tables style"

    ''' <summary>
    ''' Adds  column style to Error column in the grid
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_AddTableStyles()
        Dim TblExcel As DataSet
        Try
            'Set column header font of grid
            grdEnquiry.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)

            'Add Error column to dataset
            TblExcel = CType(grdEnquiry.DataSource, DataSet)
            TblExcel.Tables(0).Columns.Add("Error")
            ' AcceptChanges leaves every row Unchanged, so in wp_SaveBatch Delete only marks rows
            ' and RejectChanges can restore a failed batch to this state.
            TblExcel.AcceptChanges()
            'Change properties of grid
            With grdEnquiry
                .Columns(0).HeaderText = "Name"
                .Columns(0).ReadOnly() = True
                .Columns(0).Resizable = DataGridViewTriState.[True]
                .Columns(0).Width = 150
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(0).DataPropertyName = "Name"

                .Columns(1).HeaderText = "ContactPerson"
                .Columns(1).ReadOnly() = True
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).Width = 190
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(1).DataPropertyName = "ContactPerson"

                .Columns(2).HeaderText = "Address"
                .Columns(2).ReadOnly() = True
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).Width = 180
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(2).DataPropertyName = "Address"

                .Columns(3).HeaderText = "TelephoneNo"
                .Columns(3).ReadOnly() = True
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).Width = 150
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(3).DataPropertyName = "TelephoneNo"

                .Columns(4).HeaderText = "MobileNo"
                .Columns(4).ReadOnly() = True
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).Width = 150
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(4).DataPropertyName = "MobileNo"

                .Columns(5).HeaderText = "Email"
                .Columns(5).ReadOnly() = True
                .Columns(5).Resizable = DataGridViewTriState.True
                .Columns(5).Width = 130
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(5).DataPropertyName = "Email"

                .Columns(6).HeaderText = "Website"
                .Columns(6).ReadOnly() = True
                .Columns(6).Resizable = DataGridViewTriState.True
                .Columns(6).Width = 90
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns(6).DataPropertyName = "Website"

                .Columns(7).HeaderText = "Notes"
                .Columns(7).ReadOnly() = True
                .Columns(7).Resizable = DataGridViewTriState.True
                .Columns(7).Width = 180
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(7).DataPropertyName = "Notes"

                .Columns(8).HeaderText = "Error"
                .Columns(8).Visible = True
                .Columns(8).ReadOnly() = True
                .Columns(8).Resizable = DataGridViewTriState.True
                .Columns(8).Width = 450
                .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region

#Region "Enquiryy Function"
    ''' <summary>
    ''' Fills the grid with the columns
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub wp_GiveHeaderNameToGrid()
        Try
            Dim ls_sql As String = String.Empty
            ' "1 <> 1" returns no rows but keeps the aliased column names, giving an empty grid
            ' with the same column names as the upload sheet and as wp_AddTableStyles expects.
            ls_sql = "SELECT enqName as [Name]," & _
                                  "enqContactPerson as [ContactPerson]," & _
                                  "enqAddress as [Address]," & _
                                  "enqTelephone as [TelephoneNo]," & _
                                  "enqMoblie as [MobileNo]," & _
                                  "enqemail as [Email]," & _
                                  "enqWebsite as [Website]," & _
                                  "enqRemarks as [Notes] " & _
                            " FROM Enquiry WHERE 1 <> 1"
            grdEnquiry.DataSource = Access.FillStatement(ls_sql)
            wp_AddTableStyles()


            ls_sql = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
    End Sub
#End Region

    Private Sub wpFillEmployeeCombo()
        Try
            Dim ls_sql As String
            ' Active employees plus a placeholder with ID '0'; UNION drops duplicate rows, so the
            ' constant row repeated once per Employee row appears once, and the combined list is
            ' sorted by name.
            ls_sql = "SELECT Employee.empID, Employee.empName " & _
            "FROM Employee WHERE empIsActive = " & ClsValueParser.BooleanValue(True) & "" & _
            " UNION" & _
            " SELECT '0','<Unassigned>'  " & _
            " FROM Employee" & _
            " ORDER BY Employee.empName"

            cboEmployee.DataSource = Access.FillStatement(ls_sql)
            cboEmployee.DisplayMember = "empName"
            cboEmployee.ValueMember = "empID"

            ' Selecting index 0 and then -1 leaves the combo empty. wl_EmpID is not touched,
            ' because SelectionChangeCommitted fires only on a user's choice.
            If cboEmployee.Items.Count > 0 Then
                cboEmployee.SelectedIndex = 0
                cboEmployee.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Function wf_IsValid() As Boolean
        Try
            ' Team selection is checked only in edition S when the team combo is visible; every
            ' other case falls through to True.
            If lg_Edition = GE_Edition.S Then
                If cboTeam.Visible = True Then
                    ' SelectedValue is Nothing while SelectedIndex is -1, the state every
                    ' team-filling method leaves the combo in.
                    If IsNothing(cboTeam.SelectedValue) Then
                        errProvider.SetError(cboTeam, "Please select a Team")
                        cboTeam.Focus()
                        Return False
                    Else
                        errProvider.SetError(cboTeam, "")
                        If CallingFrm = "My" Then

                            'in my uplaod and cbomyteam is visible, team is mandatory and in case of no team team no should be 0
                            If gb_Employee_ShowNoTeam = True Then
                                If cboTeam.SelectedValue = 0 Then
                                    errProvider.SetError(cboTeam, "Please select Team")
                                    cboTeam.Focus()
                                    Return False
                                Else
                                    errProvider.SetError(cboTeam, "")
                                End If
                            End If
                        End If
                    End If
                End If
            Else
            End If

            Return True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Function

#Region "Form setting and Functions"
    Private Sub wp_SetControlEdition()
        Try
            ' Expected sheet layout by column number. For example, TelephoneNo = 4 makes
            ' wf_HeaderValidation read Cells(1, 4) and expect "TelephoneNo".
            ow_ExcelColumn.CustomerName = 1
            ow_ExcelColumn.ContactPersonName = 2
            ow_ExcelColumn.Address = 3
            ow_ExcelColumn.TelephoneNo = 4
            ow_ExcelColumn.MobileNo = 5
            ow_ExcelColumn.Email = 6
            ow_ExcelColumn.Website = 7
            ow_ExcelColumn.EnquiryRemarks = 8

            ' Only edition S lets the user pick the date stored in enqDate; otherwise the picker's
            ' current value is used unchanged.
            If lg_Edition = GE_Edition.S Then
                dtpDate.Enabled = True
            Else
                dtpDate.Enabled = False
            End If


            ' Moves the row-selection controls and Upload button to suit the caller. "My" hides
            ' the assignee combo and uses a lower layout when the team combo is visible.
            Select Case CallingFrm
                Case "My"
                    lblAssignedTo.Visible = False
                    cboEmployee.Visible = False
                    If cboTeam.Visible = True Then
                        rdbtnAuto.Location = New Point(112, 154)
                        rdbtnLastRow.Location = New Point(172, 154)
                        txtLastRowNumber.Location = New Point(272, 154)
                        btnUpload.Location = New Point(113, 185)
                    Else
                        rdbtnAuto.Location = New Point(112, 130)
                        rdbtnLastRow.Location = New Point(172, 130)
                        txtLastRowNumber.Location = New Point(272, 130)
                        btnUpload.Location = New Point(113, 175)
                    End If

                Case "Team"
                    rdbtnAuto.Location = New Point(112, 130)
                    rdbtnLastRow.Location = New Point(172, 130)
                    txtLastRowNumber.Location = New Point(272, 130)
                    btnUpload.Location = New Point(113, 175)

                Case "Organization"
                    If lg_Edition <> GE_Edition.S Then
                        ' In non-S editions an Organization upload marks the assignee label with
                        ' an asterisk.
                        lblAssignedTo.Text = "Assigned To *"
                    End If
                    btnUpload.Location = New Point(112, 142)

            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_SetBackColor()

        Try
            ' Applies the shared background colour to the form and its toolstrip.
            Me.BackColor = gc_BackColor
            Me.TlStrip.BackColor = gc_BackColor

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region

#Region "Enquiry Grid "

    ''' <summary>
    ''' Read the data from upload excel file and shows to the grid in the form
    ''' </summary>
    ''' <param name="FileName">Name of upload file</param>
    ''' <remarks></remarks>
    Private Sub wp_Fillgrid(ByVal FileName As String)

        Dim ocmd_upload As OleDbCommand
        Dim ls_SelectClouse As String
        Dim ls_ConnectionString As String
        Dim lod_Adapt As OleDbDataAdapter
        Dim lcon_upload As OleDbConnection
        Dim lds_dataset As New DataSet
        Dim ll_TopRows As Long

        Try

            ' Only a blank value or the exact text "0" is rejected here; btnUpload_Click has
            ' already required a number greater than 1, and the TextChanged handler rejects '.'
            ' and '-'.
            If rdbtnLastRow.Checked = True Then
                If txtLastRowNumber.Text = "" Then
                    errProvider.SetError(txtLastRowNumber, "Please enter Row Number")
                    Exit Sub
                ElseIf txtLastRowNumber.Text = "0" Then
                    errProvider.SetError(txtLastRowNumber, "Please enter Row Number field greater than 0.")
                    Exit Sub
                End If
            End If

            ' Jet 4.0 with "Excel 8.0" reads .xls workbooks, and by default it treats row 1 as
            ' column names, which is why the header texts checked earlier become the DataTable
            ' column names.
            ls_ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + txtSelectFileName.Text + ";Extended Properties=Excel 8.0;"
            lcon_upload = New OleDbConnection(ls_ConnectionString)
            lod_Adapt = New OleDbDataAdapter()
            ocmd_upload = New OleDbCommand()
            lds_dataset = New DataSet()


            ocmd_upload.Connection = lcon_upload
            If rdbtnAuto.Checked = True Then
                ' [Sheet1$] addresses the whole worksheet, the same sheet name wf_HeaderValidation
                ' requires.
                ocmd_upload.CommandText = "SELECT * FROM [Sheet1$]"

            ElseIf rdbtnLastRow.Checked = True Then
                ls_SelectClouse = "SELECT Top "
                ' The entered number counts the header row, so TOP takes one less. For example,
                ' entering 10 gives "SELECT Top 9", data rows 2 to 10.
                ll_TopRows = Val(txtLastRowNumber.Text) - 1
                ls_SelectClouse = ls_SelectClouse + CStr(ll_TopRows) + " * FROM [Sheet1$]"
                ocmd_upload.CommandText = ls_SelectClouse

            End If

            lod_Adapt.SelectCommand = ocmd_upload

            Try
                ' Fill opens and closes the connection itself. The DataSet is new, so "sheet1" is
                ' Tables(0), the table wf_DataValidation and wp_SaveBatch read.
                lod_Adapt.Fill(lds_dataset, "sheet1")

                grdEnquiry.DataSource = lds_dataset
                grdEnquiry.DataMember = "sheet1"

                wp_AddTableStyles()

                ' Import is locked until New resets the form. btnUpload_Click then sets Save again
                ' from wf_DataValidation, which overrides this value.
                btnImport.Enabled = False
                btnSave.Enabled = True

                ' An empty sheet stays bound as an empty grid; the message is only a notice.
                If lds_dataset.Tables(0).Rows.Count = 0 Then
                    MsgBox("No data found", MsgBoxStyle.Exclamation, "QuotationTracker")
                    Exit Sub

                End If

            Catch ex As Exception
                ' A read failure exits here without binding a new DataSet, so the grid keeps its
                ' previous contents and btnUpload_Click goes on to validate them.
                MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
                Exit Sub

            Finally
                ls_ConnectionString = Nothing

            End Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Open file upload dialog box and give the file path to txtSelectFileName text box
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click

        Dim lod_Browse As System.Windows.Forms.OpenFileDialog
        Dim ls_XlPath As String

        lod_Browse = New System.Windows.Forms.OpenFileDialog
        Try
            'TO find and set Excel path and file name
            lod_Browse.Filter = "Excel Document (*.xls)|*.xls"
            lod_Browse.ShowDialog()
            ' The textbox is the only store of the path; wf_HeaderValidation and wp_Fillgrid both
            ' read it from there.
            ls_XlPath = lod_Browse.FileName.ToString
            txtSelectFileName.Text = ls_XlPath
            errProvider.SetError(btnImport, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            lod_Browse = Nothing
        End Try
    End Sub

#End Region

#Region "Login Upload"

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            wp_Save()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_Save()
        Dim lfrmUploadLeadDetail As frmUploadLeadDetails

        Try
            ' Trial licences cannot upload at all; the method stops before any validation, and no
            ' rows are inserted.
            If lg_LicenseType = GE_LicenseType.Trial Then
                MsgBox("Upload option is not available in Trial Edition." & vbCrLf & _
                       "Upload option would be enabled on purchase of license" & vbCrLf & _
                       "Contact Galbetia or mail us at sales@galbetia.example for more details", MsgBoxStyle.Critical, "QuotationTracker")
                btnUpload.Enabled = True
                Exit Sub
            End If

            If Not wf_IsValid() Then Exit Sub

            ' Captured once as the progress total; wp_SaveBatch never updates it.
            Wl_totalCount = grdEnquiry.RowCount

            If Wl_totalCount = 0 Then
                MsgBox("No data found", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Sub
            End If

            ' The modal dialog supplies the employee and team, and its values replace any combo
            ' selection even when the user cancels; only pIsOkAction = True starts the upload.
            lfrmUploadLeadDetail = New frmUploadLeadDetails
            lfrmUploadLeadDetail.pCallingFrm = CallingFrm
            lfrmUploadLeadDetail.ShowDialog()
            wl_EmpID = lfrmUploadLeadDetail.pEmpID
            'if user is admin then he can select a team to which lead should be 
            'uploaded or select NO TEAM
            wl_TeamID = lfrmUploadLeadDetail.pTeamID
            If lfrmUploadLeadDetail.pIsOkAction = True Then
                ' Status starts at "0/N". The inputs and assignment controls are locked so the
                ' bound rows and IDs cannot change while the timer inserts batches.
                lbluploadingstatus.Visible = True
                lbluploadingstatus.Text = "Uploading please wait :0/" & Wl_totalCount
                rdbtnAuto.Enabled = False
                rdbtnLastRow.Enabled = False
                txtLastRowNumber.Enabled = False
                ' Starting the timer is what begins inserting; each Tick calls wp_SaveBatch.
                Tmrupload.Enabled = True
                btnNew.Enabled = False
                cboTeam.Enabled = False
                cboEmployee.Enabled = False

                btnSave.Enabled = False
                btnUpload.Enabled = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            wp_Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub wp_Close()
        Try
            ' Closing raises the Closing event, whose two handlers clear the ObjectForm references
            ' to this form.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#Region "Upload Form"
    Private Sub frmUploadEnquiry_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged

        ' The title is rebuilt on every client-size change; an unknown caller passes an empty
        ' title.
        Me.Cursor = Cursors.WaitCursor
        Dim ls_FormTitle As String = ""
        Try
            Select Case CallingFrm
                Case "My"
                    ls_FormTitle = "My Upload Lead"
                Case "Team"
                    ls_FormTitle = "Team Upload Lead"
                Case "Organization"
                    ls_FormTitle = "Organization Upload Lead"
            End Select

            BasCommon.gp_SetFormTitle(Me, ls_FormTitle)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub frmUploadEnquiry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Escape asks for confirmation before closing. These keys reach the form's KeyDown
            ' from child controls only when KeyPreview is set.
            If e.KeyValue = Keys.Escape Then
                Dim ll_Answer As Long
                ll_Answer = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker")
                If ll_Answer = vbYes Then
                    wp_Close()
                End If
            End If

            ' Ctrl+N, Ctrl+P and Ctrl+U run the same methods as the buttons, and only when that
            ' button is enabled and visible, so rights and upload state gate the shortcuts too.
            If e.Control Then
                Select Case e.KeyData
                    Case Keys.Control Or Keys.N
                        If btnNew.Enabled = True And btnNew.Visible = True Then
                            wp_New()
                        End If
                    Case Keys.Control Or Keys.P
                        If btnSave.Enabled = True And btnSave.Visible = True Then
                            wp_Save()
                        End If
                    Case Keys.Control Or Keys.U
                        If btnuploadformat.Enabled = True And btnuploadformat.Visible = True Then
                            wp_UploadFormat_Enquiry()
                        End If
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub


#Region "Form Load"

    Private Sub frmUploadEnquiry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' Order matters: the date cap and combos are set first, then wp_SetControlEdition
            ' fills the column map that header validation needs, and rights are applied last.
            Me.Icon = My.Resources.ST_Bg_Icon
            Me.Cursor = Cursors.WaitCursor
            Me.Text = ""
            lbluploadingstatus.Text = ""
            wp_setMaxDate()
            wp_Fill_Onload()
            wp_SetControlEdition()
            lblWarning.Text = "Warning!!! Upload supports predefined format as prescribed by Galbetia. For more details visit www.galbetia.example OR contact support@galbetia.example."

            txtSelectFileName.Text = ""
            btnImport.Focus()
            ' Checking Auto raises its CheckedChanged handler, which disables the row-number box.
            rdbtnAuto.Checked = True
            wp_SetIcon()
            wp_CheckRightsOnLoad()
            ' Save stays off after the rights check, whatever it set, until a file has been loaded
            ' and validated.
            btnSave.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub
    Private Sub wp_Fill_Onload()
        Try
            ' Edition S loads no employee list here; other editions fill the assignee combo at
            ' load.
            If lg_Edition = GE_Edition.S Then
            Else
                wpFillEmployeeCombo()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_Fill_My_team()
        'Fill team combo box based on employee for which login is exists
        Dim ls_SQL As String = ""
        Dim objTeam As New DataTable
        Try
            ' Active team membership of the logged-in employee (limited by TOP 1) combined with a
            ' '- NO TEAM -' row whose ID is 0, sorted by team name.
            ls_SQL = "SELECT top 1 t.tID,t.tName from Team t LEFT JOIN TeamEmployee temp ON temp.tID=t.tID WHERE temp.empID=" & gl_EmpID

            ls_SQL = ls_SQL + " AND t.tIsActive= " & ClsValueParser.BooleanValue(True) & " "

            ls_SQL = ls_SQL & " UNION "
            ls_SQL = ls_SQL & "SELECT 0 AS tID, '- NO TEAM -' AS tName "
            ls_SQL = ls_SQL & " ORDER BY t.tName "
            objTeam = Access.FillStatement(ls_SQL)
            cboTeam.DataSource = objTeam
            cboTeam.ValueMember = "tID"
            cboTeam.DisplayMember = "tName"
            cboTeam.SelectedIndex = -1

            ' More than one row means the employee has a team to choose from. With only the NO
            ' TEAM row, its value 0 is forced and the combo locked; wf_IsValid may then reject 0
            ' for "My" uploads.
            If objTeam.Rows.Count > 1 Then
                cboTeam.Enabled = True
            Else
                cboTeam.SelectedValue = 0
                cboTeam.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub wp_Fill_Combo_Team()
        Dim objEmployee As New DataTable
        Me.Cursor = Cursors.WaitCursor
        Try

            Dim ls_SQL As String

            ' Active teams; Organization callers also get a '0' entry for assigning to no team.
            ls_SQL = "SELECT tID,tName from Team WHERE tIsActive =" & ClsValueParser.BooleanValue(True)
            If CallingFrm = "Organization" Then
                ls_SQL = ls_SQL & " UNION SELECT '0',' - NO TEAM - '"
            End If

            objEmployee = Access.FillStatement(ls_SQL)
            cboTeam.DataSource = objEmployee
            cboTeam.ValueMember = "tID"
            cboTeam.DisplayMember = "tName"

            ' Nothing selected, so wf_IsValid reports the missing team until the user picks one.
            cboTeam.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub wp_Fill_Combo_Employee_By_TeamID(ByVal TeamId As Long)
        Dim objEmployee As New DataTable
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_SQL As String

            ' Organization with team 0: the two left joins keep employees who are in no
            ' TeamEmployee row and own no Team, limited to active employees allowed to take leads.
            If CallingFrm = "Organization" And TeamId = 0 Then

                ls_SQL = "SELECT emp.empid, emp.empName FROM " & _
                          " (Employee AS emp LEFT JOIN TeamEmployee AS te ON emp.empID = te.empID) " & _
                          " LEFT JOIN Team AS t ON emp.empID = t.empID " & _
                          " WHERE te.teID IS NULL AND t.tID IS NULL AND emp.empIsActive=" & ClsValueParser.BooleanValue(True) & " AND empAssignLeads=" & ClsValueParser.BooleanValue(True) & ""

            Else
                ' Otherwise, members of the given team plus the team's owner, whose name is shown
                ' with a leading space and an " (Owner)" suffix.
                ls_SQL = "SELECT te.empID, emp.empName FROM " & _
                         " (TeamEmployee AS te LEFT JOIN Employee AS emp ON emp.empID = te.empID) LEFT JOIN Team ON Team.tID= te.tID WHERE te.tID = " & TeamId & " AND emp.empIsActive=" & ClsValueParser.BooleanValue(True) & " AND empAssignLeads=" & ClsValueParser.BooleanValue(True) & ""

                ls_SQL = ls_SQL & "UNION " & _
                        "select t.empID, " & _
                        "' ' + " & _
                        "emp.empName + " & _
                        "' (Owner)'" & _
                        " FROM Team as t LEFT JOIN Employee AS emp ON emp.empID=t.empID where t.tid= " & TeamId & " AND emp.empIsActive=" & ClsValueParser.BooleanValue(True) & " AND empAssignLeads=" & ClsValueParser.BooleanValue(True) & ""

            End If
            ' Placeholder ID '0' for unassigned; it comes from TeamEmployee, so it is listed only
            ' when that table has at least one row, and UNION keeps one copy.
            ls_SQL = ls_SQL & " UNION" & _
            " SELECT '0',' - UNASSIGNED - ' FROM TeamEmployee"

            ' Sorts the whole union by employee name, placeholder and owner entries included.
            ls_SQL = ls_SQL + " order by emp.empName "

            objEmployee = Access.FillStatement(ls_SQL)
            cboEmployee.DataSource = objEmployee
            cboEmployee.ValueMember = "empID"
            cboEmployee.DisplayMember = "empName"
            cboEmployee.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region "Upload Form Closing"
    Private Sub frmUploadCustomer_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Both Closing handlers run when the form closes; this one clears the general
            ' reference, and the next one clears the reference for this caller.
            ObjectForm.ObjFrmUploadEnquiry = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub frmUploadEnquiry_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            Select Case CallingFrm
                Case "My"
                    ObjectForm.ObjFrmUploadEnquiry_My = Nothing
                Case "Team"
                    ObjectForm.ObjFrmUploadEnquiry_Team = Nothing
                Case "Organization"
                    ObjectForm.ObjFrmUploadEnquiry_Org = Nothing
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub


    Private Sub wp_setMaxDate()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Non-trial licences cap the upload date at the earlier of the licence expiry and
            ' today. For example, an expiry of yesterday gives a maximum of yesterday. Trial
            ' licences keep the existing maximum.
            If lg_LicenseType <> GE_LicenseType.Trial Then
                If og_License.ExpiryDate < Today.Date Then
                    dtpDate.MaxDate = og_License.ExpiryDate
                Else
                    dtpDate.MaxDate = Today.Date
                End If
            End If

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
    Private Sub wp_New()
        Try


            ' Unbinds the grid so a new file can be loaded; Save stays off until the next
            ' validation passes.
            grdEnquiry.DataSource = Nothing
            txtSelectFileName.Text = ""
            btnSave.Enabled = False
            ' Clearing the box raises TextChanged, which sets a "numeric data" error and disables
            ' Import; the error is cleared and Import re-enabled a few lines below.
            txtLastRowNumber.Text = ""
            rdbtnAuto.Checked = True
            errProvider.SetError(txtLastRowNumber, "")
            cboEmployee.Enabled = True
            lbluploadingstatus.ForeColor = Color.Red
            lbluploadingstatus.Text = ""
            cboEmployee.SelectedIndex = -1
            ' Restores the column map and the caller-specific layout.
            wp_SetControlEdition()
            btnImport.Enabled = True
            btnImport.Focus()
            btnUpload.Enabled = True
            errProvider.SetError(btnImport, "")
            ' Re-enables the row-selection controls that wp_Save locked for the upload.
            rdbtnAuto.Enabled = True
            rdbtnLastRow.Enabled = True
            txtLastRowNumber.Enabled = True

            errProvider.SetError(cboEmployee, "")
            errProvider.SetError(cboTeam, "")
            cboEmployee.SelectedIndex = -1

            ' Unbinding the combo empties the assignee list; wp_Save takes the employee from
            ' frmUploadLeadDetails anyway.
            cboEmployee.DataSource = Nothing

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub rdbtnAuto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtnAuto.CheckedChanged
        Try
            ' Runs on every change of this option, including when it is cleared because Last Row
            ' was chosen, and then rdbtnLastRow's handler re-enables the box.
            txtLastRowNumber.Enabled = False
            btnImport.Enabled = True
            errProvider.SetError(txtLastRowNumber, "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub rdbtnLastRow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbtnLastRow.CheckedChanged
        Try
            txtLastRowNumber.Enabled = True
            txtLastRowNumber.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub txtLastRowNumber_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLastRowNumber.TextChanged
        Try
            ' IsNumeric accepts decimals and signs, so the next checks reject '.' and '-'. "12.5"
            ' passes IsNumeric but is rejected, and an empty box fails IsNumeric and disables
            ' Import.
            If IsNumeric(txtLastRowNumber.Text) = False Then
                errProvider.SetError(txtLastRowNumber, "Please enter numeric data")
                btnImport.Enabled = False
            ElseIf txtLastRowNumber.Text.Contains(".") = True Then
                errProvider.SetError(txtLastRowNumber, "Please dont enter '.'")
                btnImport.Enabled = False
            ElseIf txtLastRowNumber.Text.Contains("-") = True Then
                errProvider.SetError(txtLastRowNumber, "Please dont enter '-'")
                btnImport.Enabled = False
            Else
                errProvider.SetError(txtLastRowNumber, "")
                btnImport.Enabled = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region

#Region " Assign To Combo Selection "

    Private Sub cboEmployee_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEmployee.SelectionChangeCommitted
        Try
            ' Stores the chosen employee ID; the '<Unassigned>' entry gives 0.
            wl_EmpID = CType(cboEmployee.SelectedValue, Long)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region

#Region "Upload Button Click"
    Private Sub btnUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpload.Click
        Try
            ' A file path is required before anything is read.
            If txtSelectFileName.Text = "" Then
                MsgBox("Please select the file", MsgBoxStyle.Critical, "QuotationTracker")
                errProvider.SetError(btnImport, "Please select the file")
                Exit Sub
            End If

            ' The header row is checked through Excel before Jet reads any data.
            If wf_HeaderValidation() = False Then
                Exit Sub
            End If

            If rdbtnAuto.Checked = True Then
                If txtSelectFileName.Text <> "" Then
                    wp_Fillgrid(txtSelectFileName.Text)
                End If

            ElseIf rdbtnLastRow.Checked = True Then
                If Not IsNumeric(txtLastRowNumber.Text) Then
                    errProvider.SetError(txtLastRowNumber, "Please enter numeric data")
                    Exit Sub

                ElseIf CDbl(txtLastRowNumber.Text) <= 1 Then
                    errProvider.SetError(txtLastRowNumber, "Last row should be greater than 1")
                    Exit Sub

                Else
                    errProvider.SetError(txtLastRowNumber, "")

                    If txtSelectFileName.Text <> "" And IsNumeric(txtLastRowNumber.Text) = True Then
                        wp_Fillgrid(txtSelectFileName.Text)
                    End If
                End If
            End If

            ' Always runs after the fill attempt and decides Save from the rows now bound,
            ' replacing the value wp_Fillgrid set.
            If wf_DataValidation() = True Then
                btnSave.Enabled = True
            Else
                btnSave.Enabled = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region

#Region "upload blank sample"
    Private Sub btnuploadsample_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnuploadsample.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_TargetFile As String
            Dim ls_SourceFolder As String
            Dim ls_fileexist As Boolean
            ' The template is copied to a fixed local folder so the user edits a copy, not the
            ' file in the application folder.
            ls_SourceFolder = "C:\Temp\QuotationTracker"

            If System.IO.Directory.Exists(ls_SourceFolder) = False Then
                System.IO.Directory.CreateDirectory(ls_SourceFolder.Replace("\"c, IO.Path.DirectorySeparatorChar))
            End If
            ls_TargetFile = ls_SourceFolder & "\Enquiry Format.xls"

            ' Edition S copies from the application path; other editions take the base folder from
            ' wf_ReadINI.
            If lg_Edition = GE_Edition.S Then
                ls_fileexist = System.IO.File.Exists(ls_TargetFile)

                ' File.Copy without the overwrite flag throws if the target exists, so any earlier
                ' copy is deleted first.
                If ls_fileexist = True Then
                    System.IO.File.Delete(ls_SourceFolder & "\Enquiry Format.xls")
                    System.IO.File.Copy(sl_ApplicationPath + "\Uploads\Enquiry Format.xls", ls_SourceFolder & "\Enquiry Format.xls")
                Else
                    System.IO.File.Copy(sl_ApplicationPath + "\Uploads\Enquiry Format.xls", ls_SourceFolder & "\Enquiry Format.xls")
                End If

            Else
                ls_fileexist = System.IO.File.Exists(ls_TargetFile)

                If ls_fileexist = True Then
                    System.IO.File.Delete(ls_SourceFolder & "\Enquiry Format.xls")
                    System.IO.File.Copy(wf_ReadINI + "\Uploads\Enquiry Format.xls", ls_SourceFolder & "\Enquiry Format.xls")
                Else
                    System.IO.File.Copy(wf_ReadINI + "\Uploads\Enquiry Format.xls", ls_SourceFolder & "\Enquiry Format.xls")
                End If
            End If
            wp_OpenExcelDoc(ls_TargetFile)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_SetIcon()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Toolbar icon and tooltip follow the caller; an unknown caller leaves both unchanged.
            Select Case CallingFrm
                Case "My"
                    tspIcon.Image = My.Resources.MyMenu2018
                    tspIcon.ToolTipText = "My"
                Case "Team"
                    tspIcon.Image = My.Resources.Team2022
                    tspIcon.ToolTipText = "Team"
                Case "Organization"
                    tspIcon.Image = My.Resources.OrgMenu2018a
                    tspIcon.ToolTipText = "Organization"
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_OpenExcelDoc(ByVal File As String)
        Try
            Dim p As New Process()
            Dim psi As New ProcessStartInfo
            psi.FileName = File
            ' With shell execute the document opens in the application associated with .xls, in a
            ' maximized window.
            psi.UseShellExecute = True
            psi.WindowStyle = ProcessWindowStyle.Maximized

            p.StartInfo = psi
            ' Start the process.
            Process.Start(psi)

            p.Dispose()

            'clean up
            psi = Nothing
            GC.Collect()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

#End Region

#Region "lbluploadingstatus status & saving to database Enquiry"
    Private Sub Tmrupload_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tmrupload.Tick
        ' Each tick inserts one batch; wp_SaveBatch disables the timer first and re-enables it
        ' only while rows remain.
        Me.Cursor = Cursors.WaitCursor

        Try
            wp_SaveBatch()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow


    End Sub
    Private Sub wp_SaveBatch()
        Dim Li_count As New DataTable
        Dim ldrw_view As DataRow
        Dim li_result As Integer
        Dim ldst_Set As DataSet
        Dim LS_Uploaddate As String = String.Empty
        Dim LS_Time As String = String.Empty
        Dim ls_name As String = String.Empty
        Dim ls_ContactPerson As String = String.Empty
        Dim ls_address As String = String.Empty
        Dim ls_tel As String = String.Empty
        Dim ls_moblie As String = String.Empty
        Dim ls_email As String = String.Empty
        Dim ls_Website As String = String.Empty
        Dim ls_Remarks As String = String.Empty
        Dim TxnMgr As New clsDataStore.Access.Transaction
        Dim i As Integer = 0

        Try

            ldst_Set = CType(grdEnquiry.DataSource, DataSet)
            ' Stops further ticks while this batch and any message box it shows are running.
            Tmrupload.Enabled = False
            If grdEnquiry.RowCount > 0 Then

                ' Up to five INSERTs share one transaction, so a failing row undoes only its own
                ' batch.
                Call TxnMgr.BeginTransaction()
                For Each ldrw_view In ldst_Set.Tables(0).Rows

                    ' Date from the picker and the current time, both quoted as SQL literals; they
                    ' are worked out again for every row.
                    LS_Uploaddate = "'" & Microsoft.VisualBasic.Strings.Format(dtpDate.Value, "yyyy-MM-dd") & "'"
                    LS_Time = "'" & Microsoft.VisualBasic.Strings.Format(Now, "HH:mm") & "'"
                    ' Every text field follows the same rule: DBNull becomes empty, otherwise
                    ' ReplaceSpecialChr is applied and Mid keeps the first characters up to the
                    ' column limit. For example, a 120-character Name keeps its first 100; shorter
                    ' values stay as they are.
                    If IsDBNull(ldrw_view("Name")) Then
                        ls_name = ""
                    Else
                        ls_name = CStr(ldrw_view("Name"))
                        ls_name = ReplaceSpecialChr(ls_name)
                        ls_name = Mid(ls_name, 1, 100)
                    End If
                    If IsDBNull(ldrw_view("ContactPerson")) Then
                        ls_ContactPerson = ""
                    Else
                        ls_ContactPerson = CStr(ldrw_view("ContactPerson"))
                        ls_ContactPerson = ReplaceSpecialChr(ls_ContactPerson)
                        ls_ContactPerson = Mid(ls_ContactPerson, 1, 50)
                    End If
                    If IsDBNull(ldrw_view("Address")) Then
                        ls_address = ""
                    Else
                        ls_address = CStr(ldrw_view("Address"))
                        ls_address = ReplaceSpecialChr(ls_address)

                        ls_address = Mid(ls_address, 1, 250)
                    End If
                    If IsDBNull(ldrw_view("TelephoneNo")) Then
                        ls_tel = ""
                    Else
                        ls_tel = CStr(ldrw_view("TelephoneNo"))
                        ls_tel = ReplaceSpecialChr(ls_tel)
                        ls_tel = Mid(ls_tel, 1, 250)
                    End If
                    ' Mobile is read only in the listed editions; edition Y stores it empty, and
                    ' an edition not listed keeps the last value assigned, which starts empty.
                    Select Case lg_Edition
                        Case GE_Edition.W, GE_Edition.X, GE_Edition.U, GE_Edition.S, GE_Edition.V
                            If IsDBNull(ldrw_view("MobileNo")) Then
                                ls_moblie = ""
                            Else
                                ls_moblie = CStr(ldrw_view("MobileNo"))
                                ls_moblie = ReplaceSpecialChr(ls_moblie)
                                ls_moblie = Mid(ls_moblie, 1, 250)
                            End If
                        Case GE_Edition.Y

                            ls_moblie = ""
                    End Select


                    If IsDBNull(ldrw_view("Email")) Then
                        ls_email = ""
                    Else
                        ls_email = CStr(ldrw_view("Email"))
                        ls_email = ReplaceSpecialChr(ls_email)
                        ls_email = Mid(ls_email, 1, 250)
                    End If
                    If IsDBNull(ldrw_view("Website")) Then
                        ls_Website = ""
                    Else
                        ls_Website = CStr(ldrw_view("Website"))
                        ls_Website = ReplaceSpecialChr(ls_Website)
                        ls_Website = Mid(ls_Website, 1, 50)
                    End If
                    If IsDBNull(ldrw_view("Notes")) Then
                        ls_Remarks = ""
                    Else
                        ls_Remarks = CStr(ldrw_view("Notes"))
                        ls_Remarks = ReplaceSpecialChr(ls_Remarks)

                        ' The Notes limit depends on the edition: U 250, V 500, S 1000 characters;
                        ' other editions keep the full text.
                        Select Case lg_Edition
                            Case GE_Edition.U
                                ls_Remarks = Mid(ls_Remarks, 1, 250)
                            Case GE_Edition.V

                                ls_Remarks = Mid(ls_Remarks, 1, 500)
                            Case GE_Edition.S
                                ls_Remarks = Mid(ls_Remarks, 1, 1000)

                        End Select
                    End If

                    li_result = TxnMgr.InsertStatement("INSERT INTO Enquiry(enqDate,enqTime,enqName,enqContactPerson,enqAddress,enqTelephone,enqMoblie,enqEmail,enqWebsite, " & _
                                                           "enqRemarks,empID, tID) " & _
                                                           "VALUES (" & LS_Uploaddate & "," & LS_Time & ",'" & ls_name & "','" & ls_ContactPerson & "','" & ls_address & "','" & ls_tel & "','" & ls_moblie & "','" & ls_email & "','" & ls_Website & "','" & ls_Remarks & "'," & wl_EmpID & "," & wl_TeamID & ")")

                    ' The rows were accepted as Unchanged, so Delete only marks them and they stay
                    ' in the collection; index i therefore still points at the current row.
                    ldst_Set.Tables(0).Rows(i).Delete()

                    i = (i + 1)
                    ' At most five rows per tick.
                    If i = 5 Then
                        Exit For
                    End If
                Next

                ' AcceptChanges removes the rows marked Deleted, so the next tick starts again at
                ' index 0. For example, 12 rows take three ticks: 5, 5 and 2, showing "5/12",
                ' "10/12", then success.
                ldst_Set.AcceptChanges()
                Call TxnMgr.CommitTransaction()

                Dim Li_Rowcount As Long = ldst_Set.Tables(0).Rows.Count
                ' Uploaded so far = starting total minus rows still in the table.
                Dim Li_StatusCount As Long = (Val(Wl_totalCount) - Val(Li_Rowcount))

                If Li_Rowcount = 0 Then
                    lbluploadingstatus.Text = "Lead uploaded sucessfully"
                Else
                    lbluploadingstatus.Text = "Uploading please wait :" & Li_StatusCount & "/" & Wl_totalCount
                End If

                ' Rows left means re-arm the timer; an empty table ends the upload and leaves only
                ' New available.
                If ldst_Set.Tables(0).Rows.Count > 0 Then
                    Tmrupload.Enabled = True
                Else
                    MsgBox("Lead uploaded sucessfully", MsgBoxStyle.Information, "QuotationTracker")
                    btnUpload.Enabled = False
                    lbluploadingstatus.Visible = True
                    lbluploadingstatus.ForeColor = Color.Black
                    grdEnquiry.DataSource = Nothing
                    btnSave.Enabled = False
                    btnImport.Enabled = False
                    btnNew.Enabled = True
                    txtSelectFileName.Enabled = False

                End If

            Else

            End If

        Catch ex As Exception
            ' Rolls back this batch, and RejectChanges brings back the rows marked Deleted in it;
            ' batches already committed stay stored. The timer stays off, and Save is re-enabled
            ' so the remaining rows can be sent again.
            Call TxnMgr.RollbackTransaction()
            If ldst_Set IsNot Nothing Then
                ldst_Set.RejectChanges()
            End If
            btnNew.Enabled = True
            btnSave.Enabled = True
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Li_count = Nothing
            ldrw_view = Nothing
            li_result = Nothing
        End Try
    End Sub
#End Region


#Region "Button Upload Format"
    Private Sub btnuploadformat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnuploadformat.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_UploadFormat_Enquiry()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Same copy-and-open flow as the sample button, for a different template that always comes
    ''' from the application path.
    ''' </summary>
    Private Sub wp_UploadFormat_Enquiry()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_TargetFile As String
            Dim ls_SourceFolder As String
            Dim ls_fileexist As Boolean
            ls_SourceFolder = "C:\Temp\QuotationTracker"

            If System.IO.Directory.Exists(ls_SourceFolder) = False Then
                System.IO.Directory.CreateDirectory(ls_SourceFolder.Replace("\"c, IO.Path.DirectorySeparatorChar))
            End If
            ls_TargetFile = ls_SourceFolder & "\ST-Lead.xls"

            ls_fileexist = System.IO.File.Exists(ls_TargetFile)

            If ls_fileexist = True Then
                System.IO.File.Delete(ls_SourceFolder & "\ST-Lead.xls")
                System.IO.File.Copy(sl_ApplicationPath + "\Uploads\ST-Lead.xls", ls_SourceFolder & "\ST-Lead.xls")
            Else
                System.IO.File.Copy(sl_ApplicationPath + "\Uploads\ST-Lead.xls", ls_SourceFolder & "\ST-Lead.xls")
            End If

            wp_OpenExcelDoc(ls_TargetFile)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#End Region

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The toolstrip exists only after InitializeComponent, so its renderer is set here.
        TlStrip.Renderer = New ClsToolbarRenderer
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub cboTeam_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTeam.SelectionChangeCommitted
        Me.Cursor = Cursors.WaitCursor
        Try

            ' Stores the chosen team; wp_Save later replaces it with the value from
            ' frmUploadLeadDetails.
            wl_TeamID = CType(cboTeam.SelectedValue, Long)

            ' Organization callers reload the assignee list for the chosen team; team 0 lists
            ' employees with no team.
            If CallingFrm = "Organization" Then
                wp_Fill_Combo_Employee_By_TeamID(wl_TeamID)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#Region "Upload Details"
    Private Sub wp_UploadDetails()
        Try

            ' Reads employee and team from the details dialog like wp_Save, but without checking
            ' pIsOkAction or starting the upload.
            Dim LfrmEmpname As New frmUploadLeadDetails
            LfrmEmpname.pCallingFrm = CallingFrm
            LfrmEmpname.ShowDialog()
            wl_EmpID = LfrmEmpname.pEmpID
            wl_TeamID = LfrmEmpname.pTeamID

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region

End Class
