' Runs the report form's lifecycle and toolbar actions. The caller kind in CallingFrm picks the
' window title and decides which shared ObjectForm reference is cleared on closing. Loading builds
' the report tree and selects its first node, so AfterSelect shows the first report, and edition
' and rights checks decide which toolbar items appear. Exports write ultragrdReports through
' excelExportsReports, either to a fixed folder under a timestamped name before opening it with
' wp_OpenExcelDoc, or to a path picked in a save dialog. Ctrl shortcuts reach the same actions as
' the toolbar, and the filter, group and summary items toggle grid flags along with their own
' check marks.
Option Explicit On
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinChart
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports System.Threading.Thread
Imports System.Data.OleDb

Partial Public Class frmReports
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

#Region "Declarations"

    '****************************************************************************
    'Tablename:     QtReports.vb
    'Purpose:       To allow generation and preview of Reports                  
    '****************************************************************************

#End Region

#Region "Property"

    ''' <summary>
    ''' Caller kind for this form instance. The code matches it exactly against "My", "Coordinator",
    ''' "Team", "Adhoc" and "Organization" to choose the title and the ObjectForm reference released
    ''' on closing; any other value matches neither.
    ''' </summary>
    Public Property CallingFrm() As String
        Set(ByVal Value As String)
            ls_callingfrm = Value
        End Set
        Get
            Return ls_callingfrm
        End Get
    End Property
    ''' <summary>
    ''' Holds the time-column formatting setting as a plain string; nothing in this file reads or
    ''' writes it.
    ''' </summary>
    Public Property pFormatTimeColumns() As String
        Set(ByVal Value As String)
            ws_FormatTimecolumns = Value
        End Set
        Get
            Return ws_FormatTimecolumns
        End Get
    End Property

#End Region

#Region "Set Title After MDI Load On Blue Gradient Color Click"
    ''' <summary>
    ''' Rebuilds the title on every client size change. It is not set only once at load because the
    ''' form's own Text is blanked during load.
    ''' </summary>
    Private Sub frmReports_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        Me.Cursor = Cursors.WaitCursor
        Dim ls_Title As String = ""
        Try
            ' A CallingFrm that matches no case leaves ls_Title empty, so gp_SetFormTitle receives
            ' an empty title.
            Select Case CallingFrm
                Case "My"
                    ls_Title = "My Report"
                Case "Coordinator"
                    ls_Title = "Coordinator Report"
                Case "Team"
                    ls_Title = "Team Report"
                Case "Adhoc"
                    ls_Title = "Adhoc Report"
                Case "Organization"
                    ls_Title = "Organization Report"
            End Select
            BasCommon.gp_SetFormTitle(Me, ls_Title)
        Catch Excep As Exception
            MsgBox(Excep.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub frmReports_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DoubleClick

    End Sub
#End Region

#Region " Keys for Closing form"
    ''' <summary>
    ''' Escape asks for confirmation before closing. Ctrl shortcuts act only when the matching
    ''' toolbar item is both enabled and visible, so hidden edition features stay unreachable from
    ''' the keyboard.
    ''' </summary>
    Private Sub frmReports_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Key value 27 is Escape; this check does not depend on modifiers, so it runs
            ' alongside the Ctrl handling below.
            If e.KeyValue = 27 Then
                Dim ls_message As Long
                ls_message = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker")
                If ls_message = vbYes Then
                    wp_Close()
                End If
            End If

            If e.Control Then
                ' KeyData holds the exact key plus modifier combination, so Ctrl+Shift+D or
                ' Ctrl+Alt+E do not match these cases.
                Select Case e.KeyData
                    ' Ctrl + D For Show Filter Ribbon Bar
                    Case Keys.Control + Keys.D
                        If tsbFilter.Enabled And tsbFilter.Visible Then
                            tsbFilter.ShowDropDown()
                        End If
                        ' Ctrl + S For Show Options Ribbon Bar
                    Case Keys.Control + Keys.S
                        If tsddbOptions.Enabled And tsddbOptions.Visible Then
                            tsddbOptions.ShowDropDown()
                        End If
                        ' Ctrl + F For Show Field Chooser Ribbon Bar
                    Case Keys.Control + Keys.F
                        If tsbFieldChooser.Enabled And tsbFieldChooser.Visible Then
                            wp_FieldChooser()
                        End If
                        ' Ctrl + E For Show Export To Excel Ribbon Bar
                    Case Keys.Control + Keys.E
                        ' Ctrl+E calls wp_ExportToExcel, which shows a confirmation message before
                        ' opening the file. The toolbar button instead calls
                        ' wp_ExportToExcel_Open, and only for edition 3.
                        If tsbExportToExcel.Enabled And tsbExportToExcel.Visible Then
                            wp_ExportToExcel()
                        End If
                End Select
            End If
        Catch Excep As Exception
            MsgBox(Excep.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region

#Region " Form Load"
    Private Sub frmReports_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Icon = My.Resources.ST_Bg_Icon
            Me.WindowState = FormWindowState.Maximized

            Me.Text = "" : lblFilteredBy.Text = ""
            uegbSearchBox.BringToFront()

            ' Order matters: settings and the heading come first, then the tree is built and
            ' pruned before its first node is selected.
            wp_CP_Settings()                                    'To Call LifeTime
            wp_set_Title_onLoad()                               'To set Report Heading

            wp_CreateOrgReport()                                'To Create Org. Report when Page Loads
            wp_RemoveNodes()                                    'To Remove Unwanted Nodes from Treeview
            tvReports.Nodes(0).ExpandAll()
            ' Setting SelectedNode raises tvReports_AfterSelect, which runs wp_SetControl and
            ' wp_ShowReport, so the first report is shown during load.
            tvReports.SelectedNode = tvReports.Nodes(0)         'To Show Report thru Selectnode.

            ' lg_Edition sets toolbar visibility. Editions 2, 3, 4 and 7 all get the same
            ' settings, and an edition not listed only hides the field chooser.
            Select Case modLogin.lg_Edition
                Case 1, 6
                    tsbFieldChooser.Visible = False
                    tsddbOptions.Visible = False
                Case 5
                    tsbFieldChooser.Visible = True
                Case 2
                    tsbFieldChooser.Visible = False
                    tsddbOptions.Visible = True
                Case 3, 4
                    tsbFieldChooser.Visible = False
                    tsddbOptions.Visible = True
                Case 7
                    tsbFieldChooser.Visible = False
                    tsddbOptions.Visible = True
                Case Else
                    tsbFieldChooser.Visible = False
            End Select

            ' These run after the initial node selection, so the date controls and buttons start
            ' disabled whatever wp_SetControl set for the first node.
            lblFromDate.Enabled = False
            dtpFromDate.Enabled = False
            lblToDate.Enabled = False
            dtpToDate.Enabled = False
            btnDates.Enabled = False
            btnShow.Enabled = False

            wp_SetIcon()
            wp_SetGridInterface()
            wp_CheckRightsOnLoad()
            ' Makes the options drop-down visible for every edition, overriding the edition cases
            ' above; wp_SetEdition runs after this and may change it again.
            tsddbOptions.Visible = True
            wp_SetEdition()
            wp_SetCurrentMonth()
            lblHeading.Text = "Report" : lblCustomTitle.Text = "" : Me.Text = ""
        Catch Excep As Exception
            MsgBox(Excep.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Sub

#End Region

#Region "Form Closing"
    ''' <summary>
    ''' Releases the ObjectForm reference that matches this form's caller kind; a CallingFrm outside
    ''' the five cases leaves all references as they are.
    ''' </summary>
    Private Sub frmReports_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            Select Case CallingFrm
                Case "My"
                    ObjectForm.ObjFrmReport_My = Nothing
                Case "Team"
                    ObjectForm.ObjFrmReport_Team = Nothing
                Case "Coordinator"
                    ObjectForm.ObjFrmReport_Coordinator = Nothing
                Case "Adhoc"
                    ObjectForm.ObjFrmReport_Adhoc = Nothing
                Case "Organization"
                    ObjectForm.ObjFrmReports = Nothing
            End Select
        Catch Excep As Exception
            MsgBox(Excep.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region

#Region "Export To Excel"

    ''' <summary>
    ''' Exports the grid to the fixed folder and opens the file. A selected node whose Tag is 0, or
    ''' an empty grid, exits before any folder or file is created.
    ''' </summary>
    Private Sub btnExportToExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportToExcel.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The cursor is reset here because Exit Sub skips the reset at the end of the method.
            If tvReports.SelectedNode.Tag = 0 Or ultragrdReports.Rows.Count = 0 Then
                Me.Cursor = Cursors.Arrow
                Exit Sub
            End If

            Dim ls_Date, ls_Time, ls_ExcelFilePath, ls_FileName, ls_Filename_ReportName As String
            ' The file name is built from the tree node's text plus the current short date and
            ' long time. Each call therefore produces a new name down to the second.
            ls_Date = Date.Now.ToShortDateString
            ls_Time = Date.Now.ToLongTimeString
            ls_Filename_ReportName = tvReports.SelectedNode.Text

            'To remove / from date as it can't be used to create a filename
            ls_Date = ls_Date.Replace("/", "_")
            ' Only "/" and ":" are replaced, so a time such as 14:05:09 becomes 14_05_09. The node
            ' text goes into the name as is.
            ls_Time = ls_Time.Replace(":", "_")

            'Folder Name and Path in which Excel is to be saved.
            ls_ExcelFilePath = "C:\Temp\QuotationTracker"

            If Not System.IO.Directory.Exists(ls_ExcelFilePath) Then
                ' Creates the folder only when it is missing; the returned DirectoryInfo is not
                ' used.
                System.IO.Directory.CreateDirectory(ls_ExcelFilePath.Replace("\"c, IO.Path.DirectorySeparatorChar))
            End If

            'This is File Name of Excel
            ls_FileName = ls_ExcelFilePath & "\QT_" & ls_Filename_ReportName & "_" & ls_Date & "_" & ls_Time & ".xls"

            'Export will happen only when Report has been generated.
            excelExportsReports.Export(ultragrdReports, ls_FileName)
            ' The message shows the full generated path before wp_OpenExcelDoc opens the same
            ' file.
            MsgBox("Data exported to Excel ! Filename: " + ls_FileName, _
                  MsgBoxStyle.Information, "Export Report")

            wp_OpenExcelDoc(ls_FileName)
            ' Clearing these locals has no effect beyond this method; they go out of scope at End
            ' Sub anyway.
            ls_Date = Nothing : ls_Time = Nothing : ls_FileName = Nothing

        Catch Excep As Exception
            MsgBox(Excep.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "Report Selection from Treeview"
    ''' <summary>
    ''' Each tree selection first updates which controls are enabled and then shows the report for
    ''' the new node.
    ''' </summary>
    Private Sub tvReports_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvReports.AfterSelect
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_SetControl()  'To enable/disable depending on SelectedNode.Tag of Treeview
            wp_ShowReport()
        Catch Excep As Exception
            MsgBox(Excep.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "Close Form"
    ''' <summary>
    ''' Closing goes through wp_Close, the same route the Escape confirmation uses.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            wp_Close()
        Catch Excep As Exception
            MsgBox(Excep.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Me.Close raises frmReports_Closing, which clears this form's ObjectForm reference.
    ''' </summary>
    Private Sub wp_Close()
        Try
            Me.Close()
        Catch Excep As Exception
            MsgBox(Excep.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region

#Region "Save"

    ''' <summary>
    ''' The toolbar export runs only for edition 3 and takes the path that opens the file without a
    ''' confirmation message; every other edition does nothing here.
    ''' </summary>
    Private Sub tsbExportToExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbExportToExcel.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If modLogin.lg_Edition = 3 Then wp_ExportToExcel_Open()
        Catch Excep As Exception
            MsgBox(Excep.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
        ' Redundant exit at the end of the method; control would return here anyway.
        Exit Sub
    End Sub

    ''' <summary>
    ''' Keyboard export route. Edition 1 gets an upgrade message and no export, and license type 1
    ''' is checked against log_DataLock before the same fixed-folder export used by
    ''' btnExportToExcel_Click.
    ''' </summary>
    Private Sub wp_ExportToExcel()
        Dim wlng_Row_Count As Long
        Dim ws_sql As String
        Try
            If modLogin.lg_Edition = 1 Then
                MsgBox("This Option is available in higher editions." & vbCrLf & _
                "Contact sales@galbetia.com for more details.", MsgBoxStyle.Information, "QuotationTracker")
                ' Exit Try jumps past End Try, so no export happens and the method ends with
                ' nothing further to run.
                Exit Try
            ElseIf modLogin.lg_LicenseType = 1 Then
                ' The comparison uses wlng_Row_Count as it stands here. When the branch is taken,
                ' the Enquiry count is read only to fill that variable, and then the limit message
                ' stops the export.
                If wlng_Row_Count >= modLogin.log_DataLock Then
                    ws_sql = "SELECT COUNT(*) FROM Enquiry"
                    wlng_Row_Count = CType(clsDataStore.Access.GetSingleValue(ws_sql), Long)
                    MsgBox("You have reached the maximum limit of " & modLogin.log_DataLock & " trial entries." & vbCrLf & _
                           "Contact Galbetia or mail us at sales@galbetia.com for more details", MsgBoxStyle.Critical, "QuotationTracker")
                    Exit Try
                End If
            End If

            ' An empty grid stops before any folder or file is touched.
            If ultragrdReports.Rows.Count = 0 Then
                Me.Cursor = Cursors.Arrow
                Exit Sub
            End If


            Dim ls_Date, ls_Time, ls_ExcelFilePath, ls_FileName, ls_Filename_ReportName As String
            ls_Date = Date.Now.ToShortDateString
            ls_Time = Date.Now.ToLongTimeString
            ' The node text becomes part of the file name, so export depends on tvReports having a
            ' selected node.
            ls_Filename_ReportName = tvReports.SelectedNode.Text

            'To remove / from date as it can't be used to create a filename
            ls_Date = ls_Date.Replace("/", "_")
            ls_Time = ls_Time.Replace(":", "_")

            'Folder Name and Path in which Excel is to be saved.
            ls_ExcelFilePath = "C:\Temp\QuotationTracker"

            If Not System.IO.Directory.Exists(ls_ExcelFilePath) Then
                System.IO.Directory.CreateDirectory(ls_ExcelFilePath.Replace("\"c, IO.Path.DirectorySeparatorChar))
            End If

            'This is File Name of Excel
            ls_FileName = ls_ExcelFilePath & "\QT_" & ls_Filename_ReportName & "_" & ls_Date & "_" & ls_Time & ".xls"

            'Export will happen only when Report has been generated.
            excelExportsReports.Export(ultragrdReports, ls_FileName)
            MsgBox("Data exported to Excel ! Filename: " + ls_FileName, _
                  MsgBoxStyle.Information, "Export Report")

            ' Opens the exported file once its path has been shown to the user.
            wp_OpenExcelDoc(ls_FileName)
            ls_Date = Nothing : ls_Time = Nothing : ls_FileName = Nothing

        Catch Excep As Exception
            MsgBox(Excep.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Same fixed-folder export as wp_ExportToExcel but with no license-limit check and no
    ''' confirmation message, so the file opens straight after writing.
    ''' </summary>
    Private Sub wp_ExportToExcel_Open()
        Me.Cursor = Cursors.WaitCursor
        Try

            If modLogin.lg_Edition = 1 Then
                MsgBox("This Option is available in higher editions." & vbCrLf & _
                "Contact sales@galbetia.com for more details.", MsgBoxStyle.Information, "QuotationTracker")
                ' Exit Try still reaches the cursor reset after End Try.
                Exit Try
            End If

            ' Resets the cursor itself because Exit Sub bypasses the reset at the end.
            If ultragrdReports.Rows.Count = 0 Then
                Me.Cursor = Cursors.Arrow
                Exit Sub
            End If

            Dim ls_Date, ls_Time, ls_ExcelFilePath, ls_FileName, ls_Filename_ReportName As String
            ls_Date = Date.Now.ToShortDateString : ls_Time = Date.Now.ToLongTimeString
            ls_Filename_ReportName = tvReports.SelectedNode.Text

            'To remove / from date as it can't be used to create a filename
            ls_Date = ls_Date.Replace("/", "_") : ls_Time = ls_Time.Replace(":", "_")

            'Folder Name and Path in which Excel is to be saved.
            ls_ExcelFilePath = "C:\Temp\QuotationTracker"

            If Not System.IO.Directory.Exists(ls_ExcelFilePath) Then
                System.IO.Directory.CreateDirectory(ls_ExcelFilePath.Replace("\"c, IO.Path.DirectorySeparatorChar))
            End If

            'This is File Name of Excel
            ls_FileName = ls_ExcelFilePath & "\QT_" & ls_Filename_ReportName & "_" & ls_Date & "_" & ls_Time & ".xls"

            'Export will happen only when Report has been generated.
            excelExportsReports.Export(ultragrdReports, ls_FileName)

            wp_OpenExcelDoc(ls_FileName)
            ls_Date = Nothing : ls_Time = Nothing : ls_FileName = Nothing

        Catch Excep As Exception
            MsgBox(Excep.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Lets the user choose the export path through sfdExcelFile, offering the same timestamped
    ''' name as the default, and reports where the file went without opening it.
    ''' </summary>
    Private Sub wp_ExportToExcel_SaveAs()
        Me.Cursor = Cursors.WaitCursor
        Try
            If modLogin.lg_Edition = 1 Then
                MsgBox("This Option is available in higher editions." & vbCrLf & _
                 "Contact sales@galbetia.com for more details.", MsgBoxStyle.Information, "QuotationTracker")
                Exit Try
            End If
            If ultragrdReports.Rows.Count = 0 Then
                Me.Cursor = Cursors.Arrow
                Exit Sub
            End If
            Dim ls_Date, ls_Time, ls_ExcelFilePath, ls_FileName, ls_ReportName As String
            Dim ls_ExcelFolder, ls_ExcelFile As String

            ls_Date = Date.Now.ToShortDateString : ls_Time = Date.Now.ToLongTimeString
            ls_ReportName = tvReports.SelectedNode.Text

            'To remove / from date as it can't be used to create a filename
            ls_Date = ls_Date.Replace("/", "_") : ls_Time = ls_Time.Replace(":", "_")

            ' The filter pattern *.xls* also lists .xlsx files, while the default extension added
            ' to a bare name is xls.
            sfdExcelFile.Filter = "Excel Workbook(*.xls*)|*.xls*" : sfdExcelFile.DefaultExt = "xls"
            sfdExcelFile.FileName = "QT_" & ls_ReportName & "_" & ls_Date & "_" & ls_Time & ".xls"
            sfdExcelFile.Title = "Save Your File"

            ' Cancelling the dialog leaves through Exit Try, so nothing is written and the cursor
            ' is still reset.
            If sfdExcelFile.ShowDialog = DialogResult.OK Then
                ls_ExcelFilePath = sfdExcelFile.FileName
            Else
                Exit Try
            End If

            excelExportsReports.Export(ultragrdReports, ls_ExcelFilePath)
            ls_ExcelFolder = System.IO.Path.GetDirectoryName(ls_ExcelFilePath)
            ls_ExcelFile = System.IO.Path.GetFileName(ls_ExcelFilePath)
            ' A folder path longer than 5 characters is shown on its own line with the file name
            ' below it. A short folder such as C:\ (3 characters) falls to the else branch, which
            ' shows the full path on one line.
            If ls_ExcelFolder.Length > 5 Then
                MsgBox("Data has been successfully exported to Excel." & vbCrLf & _
                "File location:" & vbCrLf & ls_ExcelFolder & vbCrLf & ls_ExcelFile, MsgBoxStyle.Information, "Export Report")
            Else
                MsgBox("Data has been successfully exported to Excel." & vbCrLf & _
                "File location:" & vbCrLf & ls_ExcelFilePath, MsgBoxStyle.Information, "Export Report")
            End If

            ls_Date = Nothing : ls_Time = Nothing : ls_ExcelFilePath = Nothing

        Catch Excep As Exception
            MsgBox(Excep.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
        Exit Sub
    End Sub
#End Region

#Region "Filter, Group & Aggregate Data Selection"
    ''' <summary>
    ''' Toggles grid row filtering and keeps the menu check mark in step with it. An Indeterminate
    ''' check state matches neither branch, so nothing changes.
    ''' </summary>
    Private Sub tsmiFilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiFilter.Click
        Try
            If tsmiFilter.CheckState = CheckState.Checked Then
                tsmiFilter.CheckState = CheckState.Unchecked
                ultragrdReports.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.False
            ElseIf tsmiFilter.CheckState = CheckState.Unchecked Then
                tsmiFilter.CheckState = CheckState.Checked
                ultragrdReports.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.True
            End If
        Catch Excep As Exception
            MsgBox(Excep.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Checked switches the grid to OutlookGroupBy, which shows the group-by area. Unchecked sets
    ''' the Horizontal band view, not whatever view style was in use before.
    ''' </summary>
    Private Sub tsmiGroup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiGroup.Click
        Try
            If tsmiGroup.CheckState = CheckState.Checked Then
                tsmiGroup.CheckState = CheckState.Unchecked
                ultragrdReports.DisplayLayout.ViewStyleBand = ViewStyleBand.Horizontal
            ElseIf tsmiGroup.CheckState = CheckState.Unchecked Then
                tsmiGroup.CheckState = CheckState.Checked
                ultragrdReports.DisplayLayout.ViewStyleBand = ViewStyleBand.OutlookGroupBy
            End If
        Catch Excep As Exception
            MsgBox(Excep.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Turns the grid's row summary (aggregate) UI on or off along with the check mark; an
    ''' Indeterminate state leaves both unchanged.
    ''' </summary>
    Private Sub tsmiAggregate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiAggregate.Click
        Try
            If tsmiAggregate.CheckState = CheckState.Checked Then
                tsmiAggregate.CheckState = CheckState.Unchecked
                ultragrdReports.DisplayLayout.Override.AllowRowSummaries = AllowRowSummaries.False
            ElseIf tsmiAggregate.CheckState = CheckState.Unchecked Then
                tsmiAggregate.CheckState = CheckState.Checked
                ultragrdReports.DisplayLayout.Override.AllowRowSummaries = AllowRowSummaries.True
            End If
        Catch Excep As Exception
            MsgBox(Excep.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region

#Region "Field Chooser"
    Private Sub tsbFieldChooser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbFieldChooser.Click
        Try
            wp_FieldChooser()
        Catch Excep As Exception
            MsgBox(Excep.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Opens a modeless column chooser only when the grid has rows. It lists hidden columns only,
    ''' so the user can bring them back into the report.
    ''' </summary>
    Private Sub wp_FieldChooser()
        Try
            If ultragrdReports.Rows.Count > 0 Then
                'GridControl point to the column-chooser 
                Dim ocol As Infragistics.Win.UltraWinGrid.ColumnChooserDialog = New Infragistics.Win.UltraWinGrid.ColumnChooserDialog

                ' Setting Owner keeps the chooser above this form and ties it to the form's
                ' lifetime.
                ocol.Owner = Me
                With ocol.ColumnChooserControl

                    .SourceGrid = ultragrdReports
                    ' The chooser starts on the first band, and the band selection UI lets the
                    ' user switch to other bands.
                    .CurrentBand = ultragrdReports.DisplayLayout.Bands(0)
                    .Style = ColumnChooserStyle.HiddenColumnsOnly
                    .MultipleBandSupport = MultipleBandSupport.ShowBandSelectionUI
                End With
                ocol.Show()
                ' The caption is set after Show; the dialog is already visible, so the new title
                ' appears right away.
                ocol.Text = "Field Chooser"

            End If

        Catch Excep As Exception
            MsgBox(Excep.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region

End Class
