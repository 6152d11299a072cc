' Stand-in for the Infragistics grid (Infragistics.Win.UltraWinGrid, .ExcelExport, UltraWinScrollBar), written
' from the program's callers: a read-only DataGridView that shows a bound DataTable, with a band/column layout
' (Hidden, caption, position, width, format) kept live on the shown columns, a column chooser dialog and an
' export of the shown rows to a SpreadsheetML (Excel 2003 XML) file. Other layout values are kept only.
Imports System.ComponentModel
Imports Infragistics.Win

Namespace Infragistics.Win.UltraWinScrollBar
    ''' <summary>
    ''' Imitates the grid control on top of a DataGridView. Setting DataSource syncs band 0's
    ''' columns with the bound table, builds the shown columns from them and then raises
    ''' InitializeLayout. A column's Hidden, caption, visible position and width reach its shown
    ''' column when they are set. Format, cell alignment and cell fore color are read each time a
    ''' cell is formatted. Row height, row selectors, autofit and header colors are applied only
    ''' when the columns are built, and every other layout and override value is only stored. The
    ''' column chooser ticks band 0's bound columns, and the exporter writes the visible columns and
    ''' rows as SpreadsheetML.
    ''' </summary>
    Public Class ScrollBarLook
        Public Property ButtonAppearance As Appearance
        Public Property ThumbAppearance As Appearance
        Public Property TrackAppearance As Appearance
    End Class
End Namespace

Namespace Infragistics.Win.UltraWinGrid

    Public Enum AllowAddNew
        [Default] = 0
        No = 1
        Yes = 2
    End Enum
    Public Enum AllowRowSummaries
        [Default] = 0
        [False] = 1
        [True] = 2
        SingleSummary = 3
    End Enum
    Public Enum AutoFitStyle
        None = 0
        ResizeAllColumns = 1
        ExtendLastColumn = 2
    End Enum
    Public Enum CellClickAction
        [Default] = 0
        Edit = 1
        RowSelect = 2
        CellSelect = 3
        EditAndSelectText = 4
    End Enum
    Public Enum CellHottrackInvalidationStyle
        [Default] = 0
        Never = 1
        DisplayLayout = 2
        Always = 3
    End Enum
    Public Enum ColumnChooserStyle
        AllColumnsWithCheckBoxes = 0
        HiddenColumnsOnly = 1
    End Enum
    Public Enum FilterUIType
        [Default] = 0
        HeaderIcons = 1
        FilterRow = 2
    End Enum
    Public Enum HeaderClickAction
        [Default] = 0
        [Select] = 1
        SortSingle = 2
        SortMulti = 3
        ExternalSortSingle = 4
    End Enum
    Public Enum LabelPosition
        [Default] = 0
        None = 1
        Top = 2
        Left = 3
        LabelOnly = 4
    End Enum
    Public Enum MultipleBandSupport
        SingleBandOnly = 0
        ShowBandSelectionUI = 1
        DisplayColumnsFromAllBands = 2
    End Enum
    Public Enum ScrollBounds
        ScrollToLastItem = 0
        ScrollToFill = 1
    End Enum
    Public Enum ScrollStyle
        Deferred = 0
        Immediate = 1
    End Enum
    Public Enum SelectType
        [Default] = 0
        None = 1
        [Single] = 2
        Extended = 3
    End Enum
    Public Enum SortIndicator
        None = 0
        Ascending = 1
        Descending = 2
        Disabled = 3
    End Enum
    <Flags>
    Public Enum SummaryDisplayAreas
        [Default] = 0
        None = 1
        Top = 2
        Bottom = 4
    End Enum
    Public Enum SummaryType
        Sum = 0
        Average = 1
        Minimum = 2
        Maximum = 3
        Count = 4
    End Enum
    Public Enum ViewStyleBand
        Vertical = 0
        Horizontal = 1
        OutlookGroupBy = 2
    End Enum

    Public Class InitializeLayoutEventArgs
        Inherits EventArgs
        Public ReadOnly Property Layout As UltraGridLayout
        Public Sub New(ByVal layout As UltraGridLayout)
            Me.Layout = layout
        End Sub
    End Class

    ''' <summary>A grid over a DataGridView: rows come from DataSource, columns from band 0.</summary>
    Public Class UltraGrid
        Inherits DataGridView
        Implements ISupportInitialize

        Private wo_DataSource As Object
        Public ReadOnly Property DisplayLayout As UltraGridLayout
        Public Property UseFlatMode As DefaultableBoolean
        Public Property UseOsThemes As DefaultableBoolean
        Public Event InitializeLayout(ByVal sender As Object, ByVal e As InitializeLayoutEventArgs)

        ''' <summary>
        ''' The real grid is its own control, not a DataGridView, so this stub exposes every
        ''' DataGridView member as well. It is also always read-only, with no added or deleted rows,
        ''' whatever the Override AllowAddNew, AllowDelete and AllowUpdate values say.
        ''' </summary>
        Public Sub New()
            DisplayLayout = New UltraGridLayout(Me)
            AutoGenerateColumns = False
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            [ReadOnly] = True
            SelectionMode = DataGridViewSelectionMode.FullRowSelect
            BackgroundColor = SystemColors.Window
        End Sub

        ''' <summary>Binds a DataTable (or DataView/DataSet); band 0 gets one column per data column and
        ''' InitializeLayout is raised once the columns exist.</summary>
        Public Shadows Property DataSource As Object
            Get
                Return wo_DataSource
            End Get
            Set(value As Object)
                wo_DataSource = value
                Dim lo_Table As DataTable = wf_TableOf(value)
                Dim lo_Band As UltraGridBand = DisplayLayout.Bands(0)
                MyBase.DataSource = Nothing
                MyBase.Columns.Clear()
                If lo_Table IsNot Nothing Then lo_Band.wp_SyncColumns(lo_Table)
                AutoGenerateColumns = (lo_Table Is Nothing AndAlso value IsNot Nothing)
                If lo_Table IsNot Nothing Then wp_BuildColumns()
                MyBase.DataSource = value
                RaiseEvent InitializeLayout(Me, New InitializeLayoutEventArgs(DisplayLayout))
            End Set
        End Property

        Private Shared Function wf_TableOf(ByVal value As Object) As DataTable
            If TypeOf value Is DataTable Then Return DirectCast(value, DataTable)
            If TypeOf value Is DataView Then Return DirectCast(value, DataView).Table
            If TypeOf value Is DataSet AndAlso DirectCast(value, DataSet).Tables.Count > 0 Then Return DirectCast(value, DataSet).Tables(0)
            Return Nothing
        End Function

        ''' <summary>Creates the shown columns from band 0 and applies the layout.</summary>
        Friend Sub wp_BuildColumns()
            Dim lo_Band As UltraGridBand = DisplayLayout.Bands(0)
            For Each lo_Col As UltraGridColumn In lo_Band.Columns
                lo_Col.GridColumn = Nothing
                If lo_Col.DataType Is Nothing Then Continue For
                Dim lo_Dgv As DataGridViewColumn
                If lo_Col.DataType Is GetType(Boolean) Then
                    lo_Dgv = New DataGridViewCheckBoxColumn()
                Else
                    lo_Dgv = New DataGridViewTextBoxColumn()
                End If
                lo_Dgv.Name = lo_Col.Key
                lo_Dgv.DataPropertyName = lo_Col.Key
                lo_Dgv.SortMode = DataGridViewColumnSortMode.Automatic
                MyBase.Columns.Add(lo_Dgv)
                lo_Col.GridColumn = lo_Dgv
                lo_Col.wp_Apply()
            Next
            ' Visible positions in ascending order, so each DisplayIndex lands where it was asked.
            Dim lo_Sorted = lo_Band.Columns.Where(Function(c) c.GridColumn IsNot Nothing AndAlso c.Header.VisiblePosition >= 0).OrderBy(Function(c) c.Header.VisiblePosition).ToList()
            For Each lo_Col As UltraGridColumn In lo_Sorted
                lo_Col.GridColumn.DisplayIndex = Math.Min(lo_Col.Header.VisiblePosition, MyBase.Columns.Count - 1)
            Next
            wp_ApplyLayout()
        End Sub

        ''' <summary>The few layout values that change how the DataGridView looks.</summary>
        Private Sub wp_ApplyLayout()
            Dim lo_Ovr As UltraGridOverride = DisplayLayout.Override
            Dim lo_BandOvr As UltraGridOverride = DisplayLayout.Bands(0).Override
            Dim ll_Height As Integer = If(lo_BandOvr.DefaultRowHeight > 0, lo_BandOvr.DefaultRowHeight, lo_Ovr.DefaultRowHeight)
            If ll_Height > 0 Then RowTemplate.Height = ll_Height
            If lo_Ovr.RowSelectors = DefaultableBoolean.False Then RowHeadersVisible = False
            If DisplayLayout.AutoFitStyle = AutoFitStyle.ResizeAllColumns Then AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            Dim lo_Head As Appearance = lo_Ovr.HeaderAppearance
            If Not lo_Head.BackColor.IsEmpty OrElse Not lo_Head.ForeColor.IsEmpty Then
                EnableHeadersVisualStyles = False
                If Not lo_Head.BackColor.IsEmpty Then ColumnHeadersDefaultCellStyle.BackColor = lo_Head.BackColor
                If Not lo_Head.ForeColor.IsEmpty Then ColumnHeadersDefaultCellStyle.ForeColor = lo_Head.ForeColor
            End If
        End Sub

        ''' <summary>Column format and alignment are read at draw time, so later changes show.</summary>
        Protected Overrides Sub OnCellFormatting(ByVal e As DataGridViewCellFormattingEventArgs)
            If e.ColumnIndex >= 0 Then
                Dim lo_Col As UltraGridColumn = DisplayLayout.Bands(0).Columns.wf_Find(MyBase.Columns(e.ColumnIndex).Name)
                If lo_Col IsNot Nothing Then
                    If Not String.IsNullOrEmpty(lo_Col.Format) Then e.CellStyle.Format = lo_Col.Format
                    If lo_Col.HasCellAppearance Then
                        Dim lo_Align = lo_Col.CellAppearance.ToContentAlignment()
                        If lo_Align <> DataGridViewContentAlignment.NotSet Then e.CellStyle.Alignment = lo_Align
                        If Not lo_Col.CellAppearance.ForeColor.IsEmpty Then e.CellStyle.ForeColor = lo_Col.CellAppearance.ForeColor
                    End If
                End If
            End If
            MyBase.OnCellFormatting(e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class GroupByBox
        Public Property Appearance As New Appearance()
        Public Property BandLabelAppearance As New Appearance()
        Public Property PromptAppearance As New Appearance()
        Public Property BorderStyle As UIElementBorderStyle
        Public Property Hidden As Boolean
    End Class

    Public Class UltraGridLayout
        Friend ReadOnly Grid As UltraGrid
        Public ReadOnly Property Bands As BandsCollection
        Public ReadOnly Property BandsSerializer As BandsSerializer
        Public ReadOnly Property Override As UltraGridOverride
        Public ReadOnly Property GroupByBox As New GroupByBox()
        Public Property Appearance As New Appearance()
        Public Property CaptionAppearance As New Appearance()
        Public Property AutoFitStyle As AutoFitStyle
        Public Property BorderStyle As UIElementBorderStyle
        Public Property CaptionVisible As DefaultableBoolean
        Public Property CellHottrackInvalidationStyle As CellHottrackInvalidationStyle
        Public Property MaxColScrollRegions As Integer
        Public Property MaxRowScrollRegions As Integer
        Public Property ScrollBarLook As UltraWinScrollBar.ScrollBarLook
        Public Property ScrollBounds As ScrollBounds
        Public Property ScrollStyle As ScrollStyle
        Public Property ViewStyleBand As ViewStyleBand

        Friend Sub New(ByVal grid As UltraGrid)
            Me.Grid = grid
            Bands = New BandsCollection(Me)
            BandsSerializer = New BandsSerializer(Me)
            Override = New UltraGridOverride(Me, Nothing)
        End Sub
    End Class

    Public Class BandsCollection
        Inherits ObjectModel.Collection(Of UltraGridBand)
        Private ReadOnly wo_Layout As UltraGridLayout
        Friend Sub New(ByVal layout As UltraGridLayout)
            wo_Layout = layout
            Dim lo_Band As New UltraGridBand("", -1)
            lo_Band.Layout = layout
            MyBase.Add(lo_Band)
        End Sub
    End Class

    ''' <summary>Designer band list: the first band added replaces band 0.</summary>
    Public Class BandsSerializer
        Private ReadOnly wo_Layout As UltraGridLayout
        Private ll_Count As Integer
        Friend Sub New(ByVal layout As UltraGridLayout)
            wo_Layout = layout
        End Sub
        Public Sub Add(ByVal band As UltraGridBand)
            band.Layout = wo_Layout
            If ll_Count < wo_Layout.Bands.Count Then
                wo_Layout.Bands(ll_Count) = band
            Else
                wo_Layout.Bands.Add(band)
            End If
            ll_Count += 1
        End Sub
    End Class

    Public Class UltraGridBand
        Friend Property Layout As UltraGridLayout
        Public ReadOnly Property Key As String
        Public ReadOnly Property Columns As ColumnsCollection
        Public ReadOnly Property Override As UltraGridOverride
        Public ReadOnly Property Summaries As New SummarySettingsCollection()
        Public Property GroupHeadersVisible As Boolean = True
        Public Property SummaryFooterCaption As String
        Public Property UseRowLayout As Boolean

        ''' <summary>
        ''' parentIndex is ignored, and only band 0 is ever turned into shown columns. The real grid
        ''' shows child bands under their parent rows.
        ''' </summary>
        Public Sub New(ByVal key As String, ByVal parentIndex As Integer)
            Me.Key = key
            Columns = New ColumnsCollection(Me)
            Override = New UltraGridOverride(Nothing, Me)
        End Sub

        ''' <summary>Puts every column back to its defaults (shown, own caption, default width/format).</summary>
        Public Sub Reset()
            For Each lo_Col As UltraGridColumn In Columns
                lo_Col.wp_Reset()
            Next
            Summaries.Clear()
        End Sub

        ''' <summary>Keeps the columns whose keys are in the table (with their settings), drops other
        ''' bound columns, adds new ones; designer columns without data stay as unbound labels.</summary>
        Friend Sub wp_SyncColumns(ByVal table As DataTable)
            For i As Integer = Columns.Count - 1 To 0 Step -1
                Dim lo_Col As UltraGridColumn = Columns(i)
                If Not table.Columns.Contains(lo_Col.Key) Then
                    If lo_Col.FromDesigner Then lo_Col.DataType = Nothing Else Columns.RemoveAt(i)
                End If
            Next
            For Each lo_DataCol As DataColumn In table.Columns
                Dim lo_Col As UltraGridColumn = Columns.wf_Find(lo_DataCol.ColumnName)
                If lo_Col Is Nothing Then
                    lo_Col = New UltraGridColumn(lo_DataCol.ColumnName, Columns.Count)
                    lo_Col.FromDesigner = False
                    Columns.Add(lo_Col)
                End If
                lo_Col.DataType = lo_DataCol.DataType
            Next
        End Sub
    End Class

    Public Class ColumnsCollection
        Inherits ObjectModel.Collection(Of UltraGridColumn)
        Private ReadOnly wo_Band As UltraGridBand
        Friend Sub New(ByVal band As UltraGridBand)
            wo_Band = band
        End Sub

        Friend Function wf_Find(ByVal key As String) As UltraGridColumn
            For Each lo_Col As UltraGridColumn In Me
                If String.Equals(lo_Col.Key, key, StringComparison.OrdinalIgnoreCase) Then Return lo_Col
            Next
            Return Nothing
        End Function

        ''' <summary>The column with this key; a key not in the band throws.</summary>
        Default Public Overloads ReadOnly Property Item(ByVal key As String) As UltraGridColumn
            Get
                Dim lo_Col As UltraGridColumn = wf_Find(key)
                If lo_Col Is Nothing Then Throw New ArgumentException("Key not found: '" & key & "'" & vbCrLf & "Parameter name: key")
                Return lo_Col
            End Get
        End Property

        Public Sub AddRange(ByVal columns As Object())
            For Each lo_Col As UltraGridColumn In columns
                Add(lo_Col)
            Next
        End Sub
    End Class

    Public Class GridColumnHeader
        Private ReadOnly wo_Col As UltraGridColumn
        Private ls_Caption As String
        Private ll_Position As Integer = -1
        Friend Sub New(ByVal col As UltraGridColumn)
            wo_Col = col
        End Sub
        Public Property Caption As String
            Get
                Return If(String.IsNullOrEmpty(ls_Caption), wo_Col.Key, ls_Caption)
            End Get
            Set(value As String)
                ls_Caption = value
                wo_Col.wp_Apply()
            End Set
        End Property
        Public Property VisiblePosition As Integer
            Get
                Return ll_Position
            End Get
            Set(value As Integer)
                ll_Position = value
                If wo_Col.GridColumn IsNot Nothing AndAlso wo_Col.GridColumn.DataGridView IsNot Nothing Then
                    wo_Col.GridColumn.DisplayIndex = Math.Max(0, Math.Min(value, wo_Col.GridColumn.DataGridView.Columns.Count - 1))
                End If
            End Set
        End Property
    End Class

    Public Class RowLayoutColumnInfo
        Public Property LabelPosition As LabelPosition
        Public Property OriginX As Integer
        Public Property OriginY As Integer
        Public Property SpanX As Integer
        Public Property SpanY As Integer
        Public Property PreferredCellSize As Size
        Public Property PreferredLabelSize As Size
    End Class

    Public Class UltraGridColumn
        Private lb_Hidden As Boolean
        Private ll_Width As Integer
        Private wo_CellAppearance As Appearance
        Friend GridColumn As DataGridViewColumn
        Friend DataType As Type
        Friend FromDesigner As Boolean = True
        Public ReadOnly Property Key As String
        Public ReadOnly Property Header As GridColumnHeader
        Public ReadOnly Property RowLayoutColumnInfo As New RowLayoutColumnInfo()
        Public Property AutoCompleteMode As AutoCompleteMode
        Public Property Format As String

        Public Sub New(ByVal key As String, ByVal index As Integer)
            Me.Key = key
            Header = New GridColumnHeader(Me)
        End Sub
        Public Sub New(ByVal key As String, ByVal index As Integer, ByVal valueList As Object, ByVal sortIndex As Integer, ByVal sortIndicator As SortIndicator, ByVal hidden As Boolean)
            Me.New(key, index)
            lb_Hidden = hidden
        End Sub

        ''' <summary>Hides or shows the column at once.</summary>
        Public Property Hidden As Boolean
            Get
                Return lb_Hidden
            End Get
            Set(value As Boolean)
                lb_Hidden = value
                wp_Apply()
            End Set
        End Property

        Public Property Width As Integer
            Get
                If GridColumn IsNot Nothing Then Return GridColumn.Width
                Return ll_Width
            End Get
            Set(value As Integer)
                ll_Width = value
                wp_Apply()
            End Set
        End Property

        Public Property CellAppearance As Appearance
            Get
                If wo_CellAppearance Is Nothing Then wo_CellAppearance = New Appearance()
                Return wo_CellAppearance
            End Get
            Set(value As Appearance)
                wo_CellAppearance = value
            End Set
        End Property
        Friend ReadOnly Property HasCellAppearance As Boolean
            Get
                Return wo_CellAppearance IsNot Nothing
            End Get
        End Property

        Friend Sub wp_Apply()
            If GridColumn Is Nothing Then Return
            GridColumn.HeaderText = Header.Caption
            GridColumn.Visible = Not lb_Hidden
            If ll_Width > 0 Then GridColumn.Width = ll_Width
            If GridColumn.DataGridView IsNot Nothing Then GridColumn.DataGridView.Invalidate()
        End Sub

        Friend Sub wp_Reset()
            lb_Hidden = False
            ll_Width = 0
            Format = Nothing
            Header.Caption = Nothing
            If GridColumn IsNot Nothing Then GridColumn.Width = 100
            wp_Apply()
        End Sub
    End Class

    Public Class SummarySettings
        Public ReadOnly Property SummaryType As SummaryType
        Public ReadOnly Property SourceColumn As UltraGridColumn
        Public ReadOnly Property Appearance As New Appearance()
        Friend Sub New(ByVal type As SummaryType, ByVal column As UltraGridColumn)
            SummaryType = type
            SourceColumn = column
        End Sub
    End Class

    Public Class SummarySettingsCollection
        Inherits ObjectModel.Collection(Of SummarySettings)
        ''' <summary>
        ''' Summaries are only collected and never drawn, unlike the real grid, which shows summary
        ''' values in the band's footer.
        ''' </summary>
        Public Overloads Function Add(ByVal type As SummaryType, ByVal column As UltraGridColumn) As SummarySettings
            Dim lo_Sum As New SummarySettings(type, column)
            Add(lo_Sum)
            Return lo_Sum
        End Function
    End Class

    ''' <summary>Default settings of a layout or band (kept). Bands is here because the program reaches
    ''' the bands through the override object as well.</summary>
    Public Class UltraGridOverride
        Private ReadOnly wo_Layout As UltraGridLayout
        Private ReadOnly wo_Band As UltraGridBand
        Friend Sub New(ByVal layout As UltraGridLayout, ByVal band As UltraGridBand)
            wo_Layout = layout
            wo_Band = band
        End Sub
        Public ReadOnly Property Bands As BandsCollection
            Get
                If wo_Layout IsNot Nothing Then Return wo_Layout.Bands
                Return wo_Band.Layout.Bands
            End Get
        End Property
        Public Property ActiveCellAppearance As New Appearance()
        Public Property ActiveRowAppearance As New Appearance()
        Public Property CardAreaAppearance As New Appearance()
        Public Property CellAppearance As New Appearance()
        Public Property FixedCellAppearance As New Appearance()
        Public Property FixedRowAppearance As New Appearance()
        Public Property FixedRowCellAppearance As New Appearance()
        Public Property GroupByRowAppearance As New Appearance()
        Public Property GroupBySummaryValueAppearance As New Appearance()
        Public Property HeaderAppearance As New Appearance()
        Public Property HotTrackCellAppearance As New Appearance()
        Public Property HotTrackRowCellAppearance As New Appearance()
        Public Property RowAppearance As New Appearance()
        Public Property RowSelectorAppearance As New Appearance()
        Public Property SelectedCellAppearance As New Appearance()
        Public Property SelectedRowAppearance As New Appearance()
        Public Property SummaryFooterAppearance As New Appearance()
        Public Property SummaryValueAppearance As New Appearance()
        Public Property TemplateAddRowAppearance As New Appearance()
        Public Property AllowAddNew As AllowAddNew
        Public Property AllowDelete As DefaultableBoolean
        Public Property AllowRowFiltering As DefaultableBoolean
        Public Property AllowRowSummaries As AllowRowSummaries
        Public Property AllowUpdate As DefaultableBoolean
        Public Property BorderStyleCell As UIElementBorderStyle
        Public Property BorderStyleHeader As UIElementBorderStyle
        Public Property BorderStyleRow As UIElementBorderStyle
        Public Property CellClickAction As CellClickAction
        Public Property CellPadding As Integer
        Public Property DefaultColWidth As Integer
        Public Property DefaultRowHeight As Integer
        Public Property FilterUIType As FilterUIType
        Public Property HeaderClickAction As HeaderClickAction
        Public Property HeaderStyle As HeaderStyle
        Public Property RowSelectors As DefaultableBoolean
        Public Property SelectTypeCell As SelectType
        Public Property SelectTypeRow As SelectType
        Public Property SummaryDisplayArea As SummaryDisplayAreas
    End Class

    ''' <summary>Check list of a band's columns: a ticked column is shown, an unticked one hidden.</summary>
    Public Class UltraGridColumnChooser
        Inherits UserControl
        Private ReadOnly wo_List As New CheckedListBox()
        Private lb_Filling As Boolean
        ''' <summary>
        ''' Only wp_Fill loads the list, and only ColumnChooserDialog.OnLoad calls it, so setting
        ''' SourceGrid or CurrentBand alone leaves the list empty. Style and MultipleBandSupport are
        ''' ignored: every bound column of one band is listed with a check box, even under
        ''' HiddenColumnsOnly.
        ''' </summary>
        Public Property SourceGrid As UltraGrid
        Public Property CurrentBand As UltraGridBand
        Public Property Style As ColumnChooserStyle
        Public Property MultipleBandSupport As MultipleBandSupport

        Public Sub New()
            wo_List.Dock = DockStyle.Fill
            wo_List.CheckOnClick = True
            Controls.Add(wo_List)
            AddHandler wo_List.ItemCheck, AddressOf wp_ItemCheck
        End Sub

        Friend Sub wp_Fill()
            Dim lo_Band As UltraGridBand = CurrentBand
            If lo_Band Is Nothing AndAlso SourceGrid IsNot Nothing Then lo_Band = SourceGrid.DisplayLayout.Bands(0)
            lb_Filling = True
            wo_List.Items.Clear()
            If lo_Band IsNot Nothing Then
                For Each lo_Col As UltraGridColumn In lo_Band.Columns
                    If lo_Col.DataType IsNot Nothing Then wo_List.Items.Add(New ChooserItem(lo_Col), Not lo_Col.Hidden)
                Next
            End If
            lb_Filling = False
        End Sub

        Private Sub wp_ItemCheck(ByVal sender As Object, ByVal e As ItemCheckEventArgs)
            If lb_Filling Then Return
            DirectCast(wo_List.Items(e.Index), ChooserItem).Column.Hidden = (e.NewValue <> CheckState.Checked)
        End Sub

        Private Class ChooserItem
            Public ReadOnly Column As UltraGridColumn
            Public Sub New(ByVal col As UltraGridColumn)
                Column = col
            End Sub
            Public Overrides Function ToString() As String
                Return Column.Header.Caption
            End Function
        End Class
    End Class

    Public Class ColumnChooserDialog
        Inherits Form
        Public ReadOnly Property ColumnChooserControl As New UltraGridColumnChooser()
        Public Sub New()
            Text = "Column Chooser"
            FormBorderStyle = FormBorderStyle.SizableToolWindow
            StartPosition = FormStartPosition.CenterParent
            ShowInTaskbar = False
            Size = New Size(240, 360)
            ColumnChooserControl.Dock = DockStyle.Fill
            Controls.Add(ColumnChooserControl)
        End Sub
        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            ColumnChooserControl.wp_Fill()
            MyBase.OnLoad(e)
        End Sub
    End Class

End Namespace

Namespace Infragistics.Win.UltraWinGrid.ExcelExport

    ''' <summary>Writes the grid's shown columns and rows to an Excel 2003 XML (SpreadsheetML) file.</summary>
    Public Class UltraGridExcelExporter
        Inherits Component

        Public Sub New()
        End Sub
        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        ''' <summary>
        ''' Always writes SpreadsheetML XML and returns Nothing, where the real exporter returns the
        ''' Workbook it built.
        ''' </summary>
        Public Function Export(ByVal grid As UltraGrid, ByVal fileName As String) As Object
            Dim lo_Cols = grid.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).ToList()
            Dim lo_Settings As New Xml.XmlWriterSettings()
            lo_Settings.Indent = True
            Using lo_W As Xml.XmlWriter = Xml.XmlWriter.Create(fileName, lo_Settings)
                Const ls_Ss As String = "urn:schemas-microsoft-com:office:spreadsheet"
                lo_W.WriteProcessingInstruction("mso-application", "progid=""Excel.Sheet""")
                lo_W.WriteStartElement("", "Workbook", ls_Ss)
                lo_W.WriteAttributeString("xmlns", "ss", Nothing, ls_Ss)
                lo_W.WriteStartElement("", "Styles", ls_Ss)
                wp_Style(lo_W, ls_Ss, "h", True, Nothing)
                wp_Style(lo_W, ls_Ss, "d", False, "General Date")
                lo_W.WriteEndElement()
                lo_W.WriteStartElement("", "Worksheet", ls_Ss)
                lo_W.WriteAttributeString("ss", "Name", ls_Ss, "Sheet1")
                lo_W.WriteStartElement("", "Table", ls_Ss)
                lo_W.WriteStartElement("", "Row", ls_Ss)
                For Each lo_Col As DataGridViewColumn In lo_Cols
                    wp_Cell(lo_W, ls_Ss, lo_Col.HeaderText, "h")
                Next
                lo_W.WriteEndElement()
                For Each lo_Row As DataGridViewRow In grid.Rows
                    If lo_Row.IsNewRow OrElse Not lo_Row.Visible Then Continue For
                    lo_W.WriteStartElement("", "Row", ls_Ss)
                    For Each lo_Col As DataGridViewColumn In lo_Cols
                        wp_Cell(lo_W, ls_Ss, lo_Row.Cells(lo_Col.Index).Value, Nothing)
                    Next
                    lo_W.WriteEndElement()
                Next
                lo_W.WriteEndElement()
                lo_W.WriteEndElement()
                lo_W.WriteEndElement()
            End Using
            Return Nothing
        End Function

        Private Shared Sub wp_Style(ByVal w As Xml.XmlWriter, ByVal ns As String, ByVal id As String, ByVal bold As Boolean, ByVal numberFormat As String)
            w.WriteStartElement("", "Style", ns)
            w.WriteAttributeString("ss", "ID", ns, id)
            If bold Then
                w.WriteStartElement("", "Font", ns)
                w.WriteAttributeString("ss", "Bold", ns, "1")
                w.WriteEndElement()
            End If
            If numberFormat IsNot Nothing Then
                w.WriteStartElement("", "NumberFormat", ns)
                w.WriteAttributeString("ss", "Format", ns, numberFormat)
                w.WriteEndElement()
            End If
            w.WriteEndElement()
        End Sub

        Private Shared Sub wp_Cell(ByVal w As Xml.XmlWriter, ByVal ns As String, ByVal value As Object, ByVal style As String)
            w.WriteStartElement("", "Cell", ns)
            Dim ls_Type As String = "String"
            Dim ls_Text As String
            If value Is Nothing OrElse TypeOf value Is DBNull Then
                ls_Text = ""
            ElseIf TypeOf value Is DateTime Then
                ls_Type = "DateTime"
                style = If(style, "d")
                ls_Text = DirectCast(value, DateTime).ToString("yyyy-MM-dd\THH:mm:ss", Globalization.CultureInfo.InvariantCulture)
            ElseIf TypeOf value Is Byte OrElse TypeOf value Is Short OrElse TypeOf value Is Integer OrElse TypeOf value Is Long OrElse
                   TypeOf value Is Single OrElse TypeOf value Is Double OrElse TypeOf value Is Decimal Then
                ls_Type = "Number"
                ls_Text = Convert.ToString(value, Globalization.CultureInfo.InvariantCulture)
            ElseIf TypeOf value Is Boolean Then
                ls_Type = "Boolean"
                ls_Text = If(CBool(value), "1", "0")
            Else
                ls_Text = value.ToString()
            End If
            If style IsNot Nothing Then w.WriteAttributeString("ss", "StyleID", ns, style)
            w.WriteStartElement("", "Data", ns)
            w.WriteAttributeString("ss", "Type", ns, ls_Type)
            w.WriteString(ls_Text)
            w.WriteEndElement()
            w.WriteEndElement()
        End Sub
    End Class

End Namespace
