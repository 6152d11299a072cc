' Shows a tabular result set in a maximised form with a grid that the user can filter, group,
' total, resize and export. The caller sets the properties before the form loads. On Load, the
' export button is enabled from pCanExportToExcel, wp_Fill binds the grid, and wp_SetGridInterface
' styles it. Toolbar clicks and Ctrl shortcuts lead to the same private wp_ methods, so a shortcut
' and its button act alike. Each handler catches its own exceptions and shows them in a message
' box instead of letting them reach the caller.
Imports System.IO
Imports System.Drawing.Color
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

''' <summary>
''' Holds the grid ultragrdZoomDetails plus a toolbar with field chooser, export, options menu and
''' font size buttons; its state lives in the fields below and in the grid layout itself.
''' </summary>
Public Class frmZoomDetails

    ''' <summary>
    ''' Title shown in lblTitle; wp_ExportToExcel later reads it back from the label and puts it in
    ''' the export file name.
    ''' </summary>
    Private ws_Title As String
    ''' <summary>
    ''' SQL text for clsDataStore.Access.FillStatement; when empty, the grid binds to wodt_Data
    ''' instead.
    ''' </summary>
    Private ws_Query As String
    ''' <summary>
    ''' Ready-made table, used only while ws_Query is empty.
    ''' </summary>
    Private wodt_Data As DataTable
    ''' <summary>
    ''' Read once on Load to enable or disable the export button; changing it after Load has no
    ''' effect.
    ''' </summary>
    Private wb_CanExportToExcel As Boolean
    Private ws_FormatTimecolumns As String

    ''' <summary>
    ''' These setters only store values, so they must be assigned before the form is shown for Load
    ''' to use them.
    ''' </summary>
    Public Property pTitle() As String
        Get
            Return ws_Title
        End Get
        Set(ByVal Value As String)
            ws_Title = Value
        End Set
    End Property
    Public Property pQuery() As String
        Get
            Return ws_Query
        End Get
        Set(ByVal Value As String)
            ws_Query = Value
        End Set
    End Property
    Public Property pData() As DataTable
        Get
            Return wodt_Data
        End Get
        Set(ByVal Value As DataTable)
            wodt_Data = Value
        End Set
    End Property
    Public Property pCanExportToExcel() As Boolean
        Get
            Return wb_CanExportToExcel
        End Get
        Set(ByVal Value As Boolean)
            wb_CanExportToExcel = Value
        End Set
    End Property
    Public Property pFormatTimeColumns() As String
        Get
            Return ws_FormatTimecolumns
        End Get
        Set(ByVal Value As String)
            ws_FormatTimecolumns = Value
        End Set
    End Property

    ''' <summary>
    ''' Escape asks for confirmation before closing. Ctrl+S, Ctrl+F and Ctrl+E act only when the
    ''' matching toolbar item is both enabled and visible. For example, if pCanExportToExcel was
    ''' False at Load, tsbExportToExcel is disabled and Ctrl+E does nothing.
    ''' </summary>
    Private Sub frmZoomDetails_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            If e.KeyValue = Keys.Escape Then
                Dim DialogResult As Long
                ' MsgBox returns a MsgBoxResult, which is compared with Yes below; any other
                ' answer leaves the form open.
                DialogResult = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker")
                If DialogResult = MsgBoxResult.Yes Then
                    wp_Close()
                End If
            End If
            If e.Control Then
                ' e.KeyData holds the key combined with its modifier flags, so Keys.Control +
                ' Keys.S matches only Ctrl+S and not, say, Ctrl+Shift+S.
                Select Case e.KeyData
                    Case Keys.Control + Keys.S
                        If tsddbOptions.Enabled And tsddbOptions.Visible Then
                            tsddbOptions.ShowDropDown()
                        End If
                    Case Keys.Control + Keys.F
                        If tsbFieldChooser.Enabled And tsbFieldChooser.Visible Then
                            wp_FieldChooser()
                        End If
                    Case Keys.Control + Keys.E
                        If tsbExportToExcel.Enabled And tsbExportToExcel.Visible Then
                            wp_ExportToExcel()
                        End If
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Order matters here: the export button state is set from the property, the grid is then
    ''' bound, and the styling is applied to the grid after it has its data.
    ''' </summary>
    Private Sub frmZoomDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.ST_Bg_Icon
            Me.WindowState = FormWindowState.Maximized
            tsbExportToExcel.Enabled = pCanExportToExcel
            wp_Fill()
            wp_SetGridInterface()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' In Visual Basic an unset string compares equal to "", so a query that was never assigned
    ''' also falls back to pData. A non-empty query always wins over pData, even when both are set.
    ''' </summary>
    Private Sub wp_Fill()
        Try
            lblTitle.Text = ws_Title
            If ws_Query = "" Then
                ultragrdZoomDetails.DataSource = pData
            Else
                ultragrdZoomDetails.DataSource = clsDataStore.Access.FillStatement(ws_Query)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub tsbFieldChooser_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbFieldChooser.Click
        Try
            wp_FieldChooser()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Opens only when the grid has at least one row. The dialog is owned by this form and lists
    ''' the columns of every band with check boxes, so the user can show or hide fields. Show is
    ''' modeless, so the user can keep working in the grid while it is open.
    ''' </summary>
    Private Sub wp_FieldChooser()
        Try
            If ultragrdZoomDetails.Rows.Count > 0 Then
                With New ColumnChooserDialog
                    .Owner = Me
                    With .ColumnChooserControl
                        .SourceGrid = ultragrdZoomDetails
                        .CurrentBand = ultragrdZoomDetails.DisplayLayout.Bands(0)
                        .Style = ColumnChooserStyle.AllColumnsWithCheckBoxes
                        .MultipleBandSupport = Infragistics.Win.UltraWinGrid.MultipleBandSupport.DisplayColumnsFromAllBands
                    End With
                    .Show()
                    .Text = "Field Chooser"
                End With
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub tsbExportToExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbExportToExcel.Click
        Try
            wp_ExportToExcel()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Shows the wait cursor, refuses to export when lg_Edition equals 1, and returns quietly on an
    ''' empty grid. Otherwise it builds a time-stamped .xls path under a fixed folder, exports the
    ''' grid there, reports the path and opens the file. Exit Try jumps past End Try, so the cursor
    ''' is still restored; the early Exit Sub restores it itself first.
    ''' </summary>
    Private Sub wp_ExportToExcel()
        Me.Cursor = Cursors.WaitCursor
        Try
            If lg_Edition = 1 Then
                MsgBox("This Option is available in higher editions." & vbNewLine & "Contact sales@vendor.example for more details.", MsgBoxStyle.Information, "QuotationTracker")
                Exit Try
            End If
            ' This line must reset the cursor itself because Exit Sub skips the reset at the end
            ' of the method.
            If ultragrdZoomDetails.Rows.Count = 0 Then Me.Cursor = Cursors.Arrow : Exit Sub
            Dim currentDate As String = Date.Now.ToShortDateString
            ' Only "/" in the date and ":" in the time are replaced, because both are invalid in
            ' Windows file names. For example, a long time of "10:05:30 AM" becomes "10_05_30 AM",
            ' keeping the space.
            currentDate = currentDate.Replace("/", "_")
            Dim currentTime As String = Date.Now.ToLongTimeString
            currentTime = currentTime.Replace(":", "_")


            ' The title goes into the file name as it is, so its characters become part of the
            ' path.
            Dim ReportTitle As String = lblTitle.Text
            Dim excelFileName As String
            Dim folName As String
            folName = "C:\Temp\QuotationTracker"
            ' CreateDirectory also builds any missing parent folders, so this works even when the
            ' parent folder is absent.
            If Directory.Exists(folName) = False Then
                Directory.CreateDirectory(folName.Replace("\"c, Path.DirectorySeparatorChar))
            End If
            ' The result looks like folder\QT_<title>_<date>_<time>.xls. Because the time has
            ' seconds, two exports from the same form in different seconds get different names.
            excelFileName = folName & "\QT_" & ReportTitle & "_" & currentDate & "_" & currentTime & ".xls"

            excelExportsDash.Export(Me.ultragrdZoomDetails, excelFileName)
            MsgBox("Data exported to Excel ! Filename: " & excelFileName, MsgBoxStyle.Information, "Export Report")

            ' The file is opened only after the export call and the message box return, so it is
            ' complete on disk before it is launched.
            wp_OpenExcelDoc(excelFileName)

            currentDate = Nothing
            currentTime = Nothing
            excelFileName = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' UseShellExecute = True makes Windows open the file with whatever program is registered for
    ''' its extension, rather than running it as an executable. Any launch failure, such as no
    ''' registered program, is caught here and shown to the user.
    ''' </summary>
    Private Sub wp_OpenExcelDoc(ByVal File As String)
        Try
            Dim objProcess As New Process
            Dim objProcessStartInfo As New System.Diagnostics.ProcessStartInfo
            objProcessStartInfo.FileName = File
            objProcessStartInfo.UseShellExecute = True
            objProcessStartInfo.WindowStyle = ProcessWindowStyle.Maximized
            objProcess.StartInfo = objProcessStartInfo
            ' Process.Start may return Nothing when the shell hands the file to an existing
            ' process; a Using block accepts Nothing. Disposing the returned object only releases
            ' this handle and does not close the program that opened the file.
            Using objStartedProcess As Process = System.Diagnostics.Process.Start(objProcessStartInfo)
            End Using
            objProcess.Dispose()
            objProcessStartInfo = Nothing
            GC.Collect()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Applies colours, borders and fonts through DisplayLayout and its Override, which apply to
    ''' every band that does not set its own values. It is called after wp_Fill from Load.
    ''' </summary>
    Private Sub wp_SetGridInterface()
        Me.Cursor = Cursors.WaitCursor
        Try
            '----------------------------------------------------------------------------------------------------
            ' Set Grid Interface
            '----------------------------------------------------------------------------------------------------
            ' Appearance Settings for the UltraGrid
            Me.ultragrdZoomDetails.DisplayLayout.Appearance.BorderColor = Color.Gainsboro
            Me.ultragrdZoomDetails.DisplayLayout.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
            ' GroupBy Area
            Me.ultragrdZoomDetails.DisplayLayout.GroupByBox.Appearance.BackColor = Color.White
            Me.ultragrdZoomDetails.DisplayLayout.GroupByBox.Appearance.BorderColor = Color.FromArgb(224, 224, 224)
            Me.ultragrdZoomDetails.DisplayLayout.GroupByBox.BandLabelAppearance.BackColor = Color.Silver
            Me.ultragrdZoomDetails.DisplayLayout.GroupByBox.PromptAppearance.BackColor = Color.White
            Me.ultragrdZoomDetails.DisplayLayout.GroupByBox.PromptAppearance.BackColor2 = Color.Empty
            Me.ultragrdZoomDetails.DisplayLayout.GroupByBox.PromptAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
            Me.ultragrdZoomDetails.DisplayLayout.GroupByBox.PromptAppearance.ForeColor = Color.FromArgb(77, 77, 77)
            ' Highlighted Cell, Row, Active Cell and Active Row Colors 
            Me.ultragrdZoomDetails.DisplayLayout.Override.SelectedRowAppearance.BackColor = Color.FromArgb(90, 90, 90)
            Me.ultragrdZoomDetails.DisplayLayout.Override.SelectedCellAppearance.BackColor = Color.FromArgb(240, 244, 244)
            Me.ultragrdZoomDetails.DisplayLayout.Override.ActiveRowAppearance.BackColor = Color.FromArgb(240, 244, 244)
            Me.ultragrdZoomDetails.DisplayLayout.Override.ActiveRowAppearance.ForeColor = Color.Black
            ' Border Style
            Me.ultragrdZoomDetails.DisplayLayout.Override.BorderStyleCell = UIElementBorderStyle.Solid
            Me.ultragrdZoomDetails.DisplayLayout.Override.BorderStyleRow = UIElementBorderStyle.Solid
            Me.ultragrdZoomDetails.DisplayLayout.Override.BorderStyleHeader = UIElementBorderStyle.Solid
            ' Cell Appearance Settings
            Me.ultragrdZoomDetails.DisplayLayout.Override.CellAppearance.BorderColor = Color.FromArgb(224, 224, 224)
            ' GroupBy Row Appearance Settings
            Me.ultragrdZoomDetails.DisplayLayout.Override.GroupByRowAppearance.BackColor = Color.FromArgb(240, 244, 244)
            Me.ultragrdZoomDetails.DisplayLayout.Override.GroupByRowAppearance.BackColor2 = Color.Empty
            Me.ultragrdZoomDetails.DisplayLayout.Override.GroupByRowAppearance.BackGradientAlignment = Infragistics.Win.GradientAlignment.Default
            Me.ultragrdZoomDetails.DisplayLayout.Override.GroupByRowAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
            Me.ultragrdZoomDetails.DisplayLayout.Override.GroupByRowAppearance.BorderColor = Color.Silver
            Me.ultragrdZoomDetails.DisplayLayout.Override.GroupByRowAppearance.ForeColor = Color.FromArgb(77, 77, 77)
            ' Header Appearance Settings
            Me.ultragrdZoomDetails.DisplayLayout.Override.HeaderAppearance.BackColor = Color.White
            Me.ultragrdZoomDetails.DisplayLayout.Override.HeaderAppearance.BackColor2 = Color.White
            Me.ultragrdZoomDetails.DisplayLayout.Override.HeaderAppearance.BorderColor = Color.Silver
            Me.ultragrdZoomDetails.DisplayLayout.Override.HeaderAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
            ' Headers start at 10 points and rows at 9 points. CellAppearance font size is left
            ' unset here, which the font buttons below rely on.
            Me.ultragrdZoomDetails.DisplayLayout.Override.HeaderAppearance.FontData.SizeInPoints = 10
            Me.ultragrdZoomDetails.DisplayLayout.Override.HeaderAppearance.FontData.Bold = DefaultableBoolean.True
            Me.ultragrdZoomDetails.DisplayLayout.Override.HeaderAppearance.ForeColor = Color.FromArgb(77, 77, 77)
            Me.ultragrdZoomDetails.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsVista
            ' Row Appearance Settings
            Me.ultragrdZoomDetails.DisplayLayout.Override.RowAppearance.BorderColor = Color.FromArgb(224, 224, 224)
            Me.ultragrdZoomDetails.DisplayLayout.Override.RowAppearance.FontData.SizeInPoints = 9
            Me.ultragrdZoomDetails.DisplayLayout.Override.RowAppearance.ForeColor = Color.FromArgb(77, 77, 77)
            '----------------------------------------------------------------------------------------------------
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            wp_Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Both the Close button and the confirmed Escape key come through here, so closing behaviour
    ''' can be changed in one place.
    ''' </summary>
    Private Sub wp_Close()
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' The renderer is assigned after InitializeComponent, because TlStrip is created inside that
    ''' call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        'Set the Custom Toolstrip renderer
        TlStrip.Renderer = New ClsToolbarRenderer()
    End Sub

    Private Sub tsmiFilter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiFilter.Click
        Try
            wp_Filter()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub tsmiGroup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiGroup.Click
        Try
            wp_Group()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub tsmiAggregate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiAggregate.Click
        Try
            wp_Aggreagate()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Each of these toggles flips the menu item's check state and sets the matching grid option to
    ''' agree with it. A check state of Indeterminate matches neither branch and changes nothing.
    ''' </summary>
    Private Sub wp_Filter()
        Try
            If tsmiFilter.CheckState = CheckState.Checked Then
                tsmiFilter.CheckState = CheckState.Unchecked
                ultragrdZoomDetails.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.False
            ElseIf tsmiFilter.CheckState = CheckState.Unchecked Then
                tsmiFilter.CheckState = CheckState.Checked
                ultragrdZoomDetails.DisplayLayout.Override.AllowRowFiltering = DefaultableBoolean.True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub wp_Group()
        Try
            If tsmiGroup.CheckState = CheckState.Checked Then
                tsmiGroup.CheckState = CheckState.Unchecked
                ' Horizontal shows bands without a group-by box, while OutlookGroupBy adds the box
                ' where the user can drag column headers to group rows.
                ultragrdZoomDetails.DisplayLayout.ViewStyleBand = ViewStyleBand.Horizontal
            ElseIf tsmiGroup.CheckState = CheckState.Unchecked Then
                tsmiGroup.CheckState = CheckState.Checked
                ultragrdZoomDetails.DisplayLayout.ViewStyleBand = ViewStyleBand.OutlookGroupBy
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub wp_Aggreagate()
        Try
            If tsmiAggregate.CheckState = CheckState.Checked Then
                tsmiAggregate.CheckState = CheckState.Unchecked
                ' With summaries allowed, the grid lets the user add totals or other aggregates
                ' per column from the headers.
                ultragrdZoomDetails.DisplayLayout.Override.AllowRowSummaries = AllowRowSummaries.False
            ElseIf tsmiAggregate.CheckState = CheckState.Unchecked Then
                tsmiAggregate.CheckState = CheckState.Checked
                ultragrdZoomDetails.DisplayLayout.Override.AllowRowSummaries = AllowRowSummaries.True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' A cell font size of 0 means it was never set, since wp_SetGridInterface sets only header and
    ''' row sizes. The first click therefore sets cells and headers to 9.5 together; for example,
    ''' headers go from 10 to 9.5 and cells from 0 to 9.5. Later clicks add 0.5 to both, giving 10,
    ''' then 10.5.
    ''' </summary>
    Private Sub tsbFontPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbFontPlus.Click
        Try
            If ultragrdZoomDetails.DisplayLayout.Override.CellAppearance.FontData.SizeInPoints = 0 Then
                ultragrdZoomDetails.DisplayLayout.Override.CellAppearance.FontData.SizeInPoints = 9.5
                ultragrdZoomDetails.DisplayLayout.Override.HeaderAppearance.FontData.SizeInPoints = 9.5

            Else
                ultragrdZoomDetails.DisplayLayout.Override.HeaderAppearance.FontData.SizeInPoints += 0.5
                ultragrdZoomDetails.DisplayLayout.Override.CellAppearance.FontData.SizeInPoints += 0.5
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' This mirrors the plus button: on the first click an unset cell size makes both cells and
    ''' headers 8.5. After that, each click takes 0.5 from both, so sizes keep matching. For
    ''' example, after one plus click (9.5), a minus click gives 9.0 to both.
    ''' </summary>
    Private Sub tsbFontMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbFontMinus.Click
        Try
            If ultragrdZoomDetails.DisplayLayout.Override.CellAppearance.FontData.SizeInPoints = 0 Then
                ultragrdZoomDetails.DisplayLayout.Override.CellAppearance.FontData.SizeInPoints = 8.5
                ultragrdZoomDetails.DisplayLayout.Override.HeaderAppearance.FontData.SizeInPoints = 8.5
            Else
                ultragrdZoomDetails.DisplayLayout.Override.HeaderAppearance.FontData.SizeInPoints -= 0.5
                ultragrdZoomDetails.DisplayLayout.Override.CellAppearance.FontData.SizeInPoints -= 0.5
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

End Class
