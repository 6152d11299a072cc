' Builds the MIS report tree in one of two layouts, exports the grid's data to an .xls file and
' opens it, sets toolbar items by edition, and applies quick date ranges. The team layout marks
' report leaves with string tags such as "T1", and the organisation layout gives each node a
' numeric key that is used as both its Name and its Tag. The quick-date handlers first write a
' range into dtpFromDate and dtpToDate. They then read the name of the selected tvMIS node, reject
' group headings, and rerun the same fixed chain of report methods. Export reads the selected
' node's text and the rows bound to grdMIS.
Imports System.Drawing.Font
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Data.SqlClient
Imports System.Math
Imports System.IO
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frmMyMIS
    Inherits System.Windows.Forms.Form
    Implements IMaster

#Region " Variable Decleration "

    Dim odt_Table As New System.Data.DataTable
    Dim ll_mloc As New Point

#End Region

#Region "Procedure"

    ''' <summary>
    ''' Builds the team layout under one bold root: Lead, Followup and Closure groups, plus an
    ''' Attachment group for edition 5 when attachments are enabled. It first shows the message held
    ''' in gs_DeleteProcdureMSG and then builds the tree anyway, because MsgBox only waits for the
    ''' user to close it.
    ''' </summary>
    Private Sub wp_FillTeamTV()

        MsgBox(gs_DeleteProcdureMSG, MsgBoxStyle.Critical, "QuotationTracker")

        Try
            Dim O As System.Windows.Forms.TreeNode
            Dim A As System.Windows.Forms.TreeNode
            Dim B As System.Windows.Forms.TreeNode
            Dim X As System.Windows.Forms.TreeNode
            Dim Y As System.Windows.Forms.TreeNode
            Dim Z As System.Windows.Forms.TreeNode
            Dim J As System.Windows.Forms.TreeNode
            Dim K As System.Windows.Forms.TreeNode

            ' Nodes.Add(text) sets only Text and leaves Name empty, so the string passed is
            ' replaced by the display label on the next line. Each report leaf is identified by
            ' its Tag, and group headings get an empty Tag.
            O = tvMIS.Nodes.Add("TeamMIS")
            O.Text = "Team MIS"
            O.Tag = "T0"
            O.NodeFont = New Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)

            Z = O.Nodes.Add("Enquiry")
            Z.Text = "Lead"
            Z.Tag = ""
            Z.NodeFont = New Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)

            B = Z.Nodes.Add("TeamSOE")
            B.Text = "Source Wise"
            B.Tag = "T1"

            Y = Z.Nodes.Add("TeamRWE")
            Y.Text = "Region Wise"
            Y.Tag = "T2"

            X = Z.Nodes.Add("MyCTW")
            X.Text = "Customer Type Wise"
            X.Tag = "T9"

            K = Z.Nodes.Add("TeamProWiseCount")
            K.Text = "Product Wise (Count)"
            K.Tag = "T7"

            J = Z.Nodes.Add("TeamProWiseValue")
            J.Text = "Product Wise (Value)"
            J.Tag = "T8"

            Dim L As System.Windows.Forms.TreeNode = O.Nodes.Add("Followup")
            L.Text = "Followup"
            L.Tag = ""
            L.NodeFont = New Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)

            Dim M As System.Windows.Forms.TreeNode = L.Nodes.Add("TeamFwpType")
            M.Text = "Type Wise"
            M.Tag = "T5"

            A = O.Nodes.Add("Closure")
            A.Text = "Closure"
            A.Tag = ""
            A.NodeFont = New Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)

            Dim X1 As System.Windows.Forms.TreeNode = A.Nodes.Add("All")
            X1.Text = "All"
            X1.Tag = "T100"

            Dim X2 As System.Windows.Forms.TreeNode = A.Nodes.Add("Booked")
            X2.Text = "Won"
            X2.Tag = "T101"

            Dim X3 As System.Windows.Forms.TreeNode = A.Nodes.Add("Lost")
            X3.Text = "Lost"
            X3.Tag = "T102"

            Dim X4 As System.Windows.Forms.TreeNode = A.Nodes.Add("Cancel")
            X4.Text = "Cancel"
            X4.Tag = "T103"

            ' Both conditions must hold for the Attachment group to appear. Any other edition, or
            ' attachments turned off, leaves the tree with three groups.
            If lg_Edition = 5 Then
                If wb_EnableAttachment = True Then
                    Dim TeamDocMIS As System.Windows.Forms.TreeNode = O.Nodes.Add("Attachment")
                    TeamDocMIS.Text = "Attachment"
                    TeamDocMIS.Tag = ""
                    TeamDocMIS.NodeFont = New Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)

                    Dim TeamDoc As System.Windows.Forms.TreeNode = TeamDocMIS.Nodes.Add("TeamDocType")
                    TeamDoc.Text = "Type Wise"
                    TeamDoc.Tag = "T6"
                End If
            End If

            ' Expands the first root in the collection, so this opens the new tree only when tvMIS
            ' was empty before the call.
            tvMIS.Nodes(0).ExpandAll()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Builds the organisation layout. Nodes.Add(key, text) sets Name to the key, and each Tag
    ''' repeats the key as an integer. A leaf's key is its group key times 100 plus its position, so
    ''' Closure "12" has leaves "1201" to "1204". The quick-date handlers read these Name values.
    ''' </summary>
    Private Sub wp_FillOrgTV()

        ' Shows the same gs_DeleteProcdureMSG message as the team builder before building the
        ' tree.
        MsgBox(gs_DeleteProcdureMSG, MsgBoxStyle.Critical, "QuotationTracker")

        Try
            Dim O As System.Windows.Forms.TreeNode
            Dim A As System.Windows.Forms.TreeNode
            Dim B As System.Windows.Forms.TreeNode
            Dim X As System.Windows.Forms.TreeNode
            Dim Y As System.Windows.Forms.TreeNode
            Dim Z As System.Windows.Forms.TreeNode
            Dim J As System.Windows.Forms.TreeNode
            Dim K As System.Windows.Forms.TreeNode

            O = tvMIS.Nodes.Add("0", "MIS")
            O.Tag = 0
            O.NodeFont = New Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)

            ' Group headings use two-digit keys (10, 11, 12, and 13 when present). The quick-date
            ' handlers refuse to filter these keys and the root key "0".
            Z = O.Nodes.Add("10", "Lead")
            Z.Tag = 10
            Z.NodeFont = New Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)

            B = Z.Nodes.Add("1001", "Source Wise")
            B.Tag = 1001

            Y = Z.Nodes.Add("1002", "Region Wise")
            Y.Text = "Region Wise"
            Y.Tag = 1002

            X = Z.Nodes.Add("1003", "Customer Type Wise")
            X.Tag = 1003

            K = Z.Nodes.Add("1004", "Product Wise (Count)")
            K.Tag = 1004

            J = Z.Nodes.Add("1005", "Product Wise (Value)")
            J.Tag = 1005

            Dim L As System.Windows.Forms.TreeNode = O.Nodes.Add("11", "Followup")
            L.Tag = 11
            L.NodeFont = New Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)

            Dim M As System.Windows.Forms.TreeNode = L.Nodes.Add("1101", "Type Wise")
            M.Tag = 1101

            A = O.Nodes.Add("12", "Closure")
            A.Tag = 12
            A.NodeFont = New Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)

            Dim X1 As System.Windows.Forms.TreeNode = A.Nodes.Add("1201", "All")
            X1.Tag = 1201

            Dim X2 As System.Windows.Forms.TreeNode = A.Nodes.Add("1202", "Won")
            X2.Tag = 1202

            Dim X3 As System.Windows.Forms.TreeNode = A.Nodes.Add("1203", "Lost")
            X3.Tag = 1203

            Dim X4 As System.Windows.Forms.TreeNode = A.Nodes.Add("1204", "Cancel")
            X4.Tag = 1204

            If lg_Edition = 5 Then
                If wb_EnableAttachment = True Then
                    Dim OrgDocMIS As System.Windows.Forms.TreeNode = O.Nodes.Add("13", "Attachment")
                    OrgDocMIS.Tag = 13
                    OrgDocMIS.NodeFont = New Drawing.Font("Verdana", 10, System.Drawing.FontStyle.Bold)

                    ' The node is added with text "OrgDocType" and relabelled on the next line, so
                    ' only its key 1301 and Tag identify it.
                    Dim OrgDoc As System.Windows.Forms.TreeNode = OrgDocMIS.Nodes.Add("1301", "OrgDocType")
                    OrgDoc.Text = "Type Wise"
                    OrgDoc.Tag = 1301
                End If
            End If

            tvMIS.Nodes(0).ExpandAll()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Sets the wait cursor around the export as well. wp_ExportToExcel also handles its own
    ''' errors, so this Catch only sees exceptions raised outside that method's Try.
    ''' </summary>
    Private Sub tsbExportToExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbExportToExcel.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_ExportToExcel()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Binds the export grid to grdMIS's data and writes it to a timestamped .xls file under
    ''' C:\Temp\QuotationTracker. It then reports the path and opens the file. An empty result
    ''' leaves the method before any file or folder is created.
    ''' </summary>
    Private Sub wp_ExportToExcel()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim rptDate As String
            Dim rptExcelFileName As String
            Dim rptExcelDirectory As String
            Dim rptTime As String
            Dim rptSelectedReport As String

            uegbExport.DataSource = grdMIS.DataSource

            ' Exit Try jumps past End Try, so the arrow cursor is still restored at the end of the
            ' method.
            If uegbExport.Rows.Count = 0 Then
                Me.Cursor = Cursors.Arrow
                Exit Try
            End If

            rptDate = DateTime.Now.ToShortDateString
            rptTime = DateTime.Now.ToLongTimeString
            ' Needs a selected tree node. If none is selected, the exception from SelectedNode is
            ' caught and shown as a message.
            rptSelectedReport = tvMIS.SelectedNode.Text

            ' Only "/" and ":" are replaced, so the name stays valid only when the culture's short
            ' date and long time use those separators. For example, a time of 10:30:15 becomes
            ' 10_30_15.
            rptDate = rptDate.Replace("/", "_")
            rptTime = rptTime.Replace(":", "_")

            rptExcelDirectory = "C:\Temp\QuotationTracker"

            If Not Directory.Exists(rptExcelDirectory) Then
                Directory.CreateDirectory(rptExcelDirectory.Replace("\"c, Path.DirectorySeparatorChar))
            End If

            ' Produces names such as C:\Temp\QuotationTracker\QT_Won_<date>_<time>.xls. The node's
            ' display text is used as written, including spaces and brackets such as "Product Wise
            ' (Count)".
            rptExcelFileName = rptExcelDirectory & "\QT_" & rptSelectedReport & "_" & rptDate & "_" & rptTime & ".xls"

            ExcelExportReports.Export(uegbExport, rptExcelFileName)

            MsgBox("Data exported to Excel ! Filename: " & rptExcelFileName, MsgBoxStyle.Information, "QuotationTracker")
            wp_OpenExcelDoc(rptExcelFileName)

            rptDate = Nothing
            rptTime = Nothing
            rptExcelFileName = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Shows or hides toolbar items by lg_Edition. Editions 1 and 3 hide the first financial-year
    ''' menu. Editions 4 and 7 also hide the second financial-year menu, the export button and zoom.
    ''' Edition 5 shows the filter dropdown. Any other edition leaves every item as designed.
    ''' </summary>
    Private Sub wp_SetControlEdition()
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case lg_Edition
                Case 1
                    tsmiFinancialYear.Visible = False

                Case 3
                    tsmiFinancialYear.Visible = False

                Case 4
                    tsmiFinancialYear.Visible = False
                    tsmiQFinancialYear.Visible = False
                    tsbExportToExcel.Visible = False
                    tsbZoom.Visible = False

                Case 7
                    tsmiFinancialYear.Visible = False
                    tsmiQFinancialYear.Visible = False
                    tsbExportToExcel.Visible = False
                    tsbZoom.Visible = False


                ' In edition 5, both financial-year menus and their Previous, Next and Current
                ' items are switched together. All eight follow the single IsEnable flag, so they
                ' are never partly enabled.
                Case 5
                    tsddbFilter.Visible = True
                    Dim lo_FinYear As clsApp.DatePeriod.FinancialYear
                    Dim wb_IsEnable As Boolean

                    lo_FinYear = New clsApp.DatePeriod.FinancialYear
                    wb_IsEnable = lo_FinYear.IsEnable

                    lo_FinYear = Nothing
                    If wb_IsEnable Then
                        tsmiFinancialYear.Enabled = True
                        tsmiFinanPrevious.Enabled = True
                        tsmiFinanNext.Enabled = True
                        tsmiFinanCurrent.Enabled = True
                        tsmiQFinancialYear.Enabled = True
                        tsmiQFinancialYearPrevious.Enabled = True
                        tsmiQFinancialYearNext.Enabled = True
                        tsmiQFinancialYearCurrent.Enabled = True
                    Else
                        tsmiFinancialYear.Enabled = False
                        tsmiFinanPrevious.Enabled = False
                        tsmiFinanNext.Enabled = False
                        tsmiFinanCurrent.Enabled = False
                        tsmiQFinancialYear.Enabled = False
                        tsmiQFinancialYearPrevious.Enabled = False
                        tsmiQFinancialYearNext.Enabled = False
                        tsmiQFinancialYearCurrent.Enabled = False
                    End If

            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow


    End Sub

    ''' <summary>
    ''' Fills the date pickers with the bounds of the current month. clsApp.DatePeriod.Current.Month
    ''' returns both dates through its ByRef arguments. Both pickers are marked checked so the range
    ''' counts as set.
    ''' </summary>
    Private Sub wp_SetCurrentMonth()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ldt_From As Date
            Dim ldt_To As Date

            clsApp.DatePeriod.Current.Month(ldt_From, ldt_To)

            dtpFromDate.Value = ldt_From
            dtpToDate.Value = ldt_To
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Opens the file through the shell, which starts whatever application Windows associates with
    ''' .xls. Disposing the Process objects frees only the handles and leaves that application
    ''' running.
    ''' </summary>
    Private Sub wp_OpenExcelDoc(ByVal File As String)
        Try
            Dim lo_Process As New Process
            Dim ps As New ProcessStartInfo(File)
            ps.UseShellExecute = True
            ps.WindowStyle = ProcessWindowStyle.Maximized
            lo_Process.StartInfo = ps
            ' Process.Start can return Nothing when the shell hands the file to an application
            ' that is already running, which is why the result is checked before disposing.
            Dim lo_Started As Process = Process.Start(ps)
            If lo_Started IsNot Nothing Then lo_Started.Dispose()
            lo_Process.Dispose()
            ps = Nothing
            GC.Collect()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Each quick-date handler follows the same steps. It writes the chosen period into the pickers
    ''' first, so the dates change even when no report is selected or the report is rejected. It
    ''' then reruns the report chain for the selected node.
    ''' </summary>
    Private Sub tsmiPreWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiPreWeek.Click
        Dim ldt_From, ldt_To As Date
        Dim ls_Report As String
        Me.Cursor = Cursors.WaitCursor

        Try
            clsApp.DatePeriod.Previous.Week(ldt_From, ldt_To)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = ldt_From
            dtpToDate.Value = ldt_To

            If tvMIS.SelectedNode Is Nothing Then
                MsgBox("Please select the MIS report", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Try
            End If

            ' Uses Name, which only wp_FillOrgTV sets, to recognise group headings. A node whose
            ' Name is not in the list goes on to the report chain.
            ls_Report = tvMIS.SelectedNode.Name

            Select Case ls_Report
                Case "0", "10", "11", "12", "13", "14", "15"
                    MsgBox("Date Filter option is not available for selected report", MsgBoxStyle.Exclamation, "QuotationTracker")
                    Exit Try
            End Select

            ' The report methods run in this fixed order in all four handlers. Keep the sequence
            ' identical if one of them is changed.
            wp_SetCustomTitle()
            wp_Query()
            wp_AddTableStyle()
            wp_CalculatePercentage()
            wp_SetTitle()
            wp_SetFilterTitle()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Same flow as the previous-week handler, with the range from
    ''' clsApp.DatePeriod.Previous.Month.
    ''' </summary>
    Private Sub tsmiPreMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiPreMonth.Click
        Dim ldt_From, ldt_To As Date
        Dim ls_Report As String
        Me.Cursor = Cursors.WaitCursor

        Try
            clsApp.DatePeriod.Previous.Month(ldt_From, ldt_To)

            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = ldt_From
            dtpToDate.Value = ldt_To

            If tvMIS.SelectedNode Is Nothing Then
                MsgBox("Please select the MIS report", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Try
            End If

            ls_Report = tvMIS.SelectedNode.Name

            Select Case ls_Report
                ' Rejects the root and group-heading keys, so only leaf reports are requeried with
                ' the new dates.
                Case "0", "10", "11", "12", "13", "14", "15"
                    MsgBox("Date Filter option is not available for selected report", MsgBoxStyle.Exclamation, "QuotationTracker")
                    Exit Try
            End Select

            wp_SetCustomTitle()
            wp_Query()
            wp_AddTableStyle()
            wp_CalculatePercentage()
            wp_SetTitle()
            wp_SetFilterTitle()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow


    End Sub

    ''' <summary>
    ''' Same flow as the previous-week handler, with the range from clsApp.DatePeriod.Previous.Year.
    ''' </summary>
    Private Sub tsmiPreYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiPreYear.Click
        Dim ldt_From, ldt_To As Date
        Dim ls_Report As String
        Me.Cursor = Cursors.WaitCursor

        Try
            clsApp.DatePeriod.Previous.Year(ldt_From, ldt_To)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = ldt_From
            dtpToDate.Value = ldt_To

            ' The pickers already hold the previous year at this point, even if the handler stops
            ' here.
            If tvMIS.SelectedNode Is Nothing Then
                MsgBox("Please select the MIS report", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Try
            End If

            ls_Report = tvMIS.SelectedNode.Name

            Select Case ls_Report
                Case "0", "10", "11", "12", "13", "14", "15"
                    MsgBox("Date Filter option is not available for selected report", MsgBoxStyle.Exclamation, "QuotationTracker")
                    Exit Try
            End Select

            wp_SetCustomTitle()
            wp_Query()
            wp_AddTableStyle()
            wp_CalculatePercentage()
            wp_SetTitle()
            wp_SetFilterTitle()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same flow as the previous-week handler, with the range from clsApp.DatePeriod.Next.Week. It
    ''' can therefore set dates in the future.
    ''' </summary>
    Private Sub tsmiNextWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiNextWeek.Click
        Dim ldt_From, ldt_To As Date
        Dim ls_Report As String
        Me.Cursor = Cursors.WaitCursor

        Try
            clsApp.DatePeriod.Next.Week(ldt_From, ldt_To)
            dtpFromDate.Checked = True
            dtpToDate.Checked = True
            dtpFromDate.Value = ldt_From
            dtpToDate.Value = ldt_To

            If tvMIS.SelectedNode Is Nothing Then
                MsgBox("Please select the MIS report", MsgBoxStyle.Exclamation, "QuotationTracker")
                Exit Try
            End If

            ls_Report = tvMIS.SelectedNode.Name

            Select Case ls_Report
                Case "0", "10", "11", "12", "13", "14", "15"
                    MsgBox("Date Filter option is not available for selected report", MsgBoxStyle.Exclamation, "QuotationTracker")
                    Exit Try
            End Select

            ' Runs only after the node checks pass. An exception in any step skips the rest of the
            ' chain and is shown as a message.
            wp_SetCustomTitle()
            wp_Query()
            wp_AddTableStyle()
            wp_CalculatePercentage()
            wp_SetTitle()
            wp_SetFilterTitle()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Applies ClsToolbarRenderer after InitializeComponent, because the toolbar and menus exist
    ''' only once the designer code has run.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        tsMIS.Renderer = New ClsToolbarRenderer
        ' The two quick-date context menus get their own renderer instances, so they are drawn the
        ' same way as the main toolbar.
        cmsQuickDates.Renderer = New ClsToolbarRenderer
        cmsQuickDateQ.Renderer = New ClsToolbarRenderer
    End Sub

End Class
