' Chart.vb: plain stand-in for the outside chart control (namespaces Infragistics.Win.UltraWinChart and
' Infragistics.UltraChart.*). A renderer, so it draws plainly: it keeps its DataSource and every appearance
' setting the designers write, shows the bound DataTable as labelled bars, raises InvalidDataReceived when the
' data is empty and gives a Bitmap of what it shows through Image. Only the members the program uses.

Imports System.ComponentModel
Imports Infragistics.UltraChart.Resources.Appearance
Imports Infragistics.UltraChart.Shared.Events
Imports Infragistics.UltraChart.Shared.Styles

Namespace Infragistics.UltraChart.[Shared].Styles

    ''' <summary>
    ''' Imitates the chart control's enums, appearance classes and the control itself. Every
    ''' appearance object only stores what it is given. The control takes a DataTable from
    ''' DataSource and paints it as one horizontal bar per row, or paints the empty-data message
    ''' that InvalidDataReceived handlers can restyle. ChartType and the appearance settings (Axis,
    ''' Legend, ColorModel, Transform3D and the rest) are kept but never change the drawing. The
    ''' real control draws pie, doughnut, line or column charts according to ChartType, while this
    ''' stub draws bars whatever ChartType holds.
    ''' </summary>
    Public Enum ChartType
        ColumnChart = 0
        PieChart
        DoughnutChart
        LineChart
    End Enum

    Public Enum AxisIntervalType
        Auto = 0
        Automatic
        Number
        Minutes
        Days
    End Enum

    Public Enum AxisLabelLayoutBehaviors
        None = 0
        Auto
    End Enum

    Public Enum AxisRangeType
        Automatic = 0
        Custom
    End Enum

    Public Enum AxisTickStyle
        Percentage = 0
        DataInterval
        Smart
    End Enum

    Public Enum ColorModels
        CustomLinear = 0
        CustomRandom
        CustomSkin
        LinearRange
        Office2007Style
        PastelSkin
    End Enum

    Public Enum LegendLocation
        Left = 0
        Right
        Top
        Bottom
    End Enum

    Public Enum LineCapStyle
        Flat = 0
        Round
        SquareAnchor
        DiamondAnchor
    End Enum

    Public Enum LineDrawStyle
        Solid = 0
        Dash
        Dot
    End Enum

    Public Enum PaintElementType
        None = 0
    End Enum

    Public Enum TextOrientation
        Horizontal = 0
        HorizontalLeftFacing
        VerticalLeftFacing
    End Enum

    Public Enum TexturePresets
        None = 0
        DottedGrid1
        LightVertical
        Rounded
        SoftVertical2
        SoftVertical3
        Wood7
    End Enum

    Public Enum TooltipDisplay
        MouseMove = 0
        MouseClick
    End Enum

    ''' <summary>Text style of the empty-data message (set by the InvalidDataReceived handlers).</summary>
    Public Class LabelStyle
        Public Property Font As Font = New Font("Microsoft Sans Serif", 10)
        Public Property FontColor As Color = Color.Black
        Public Property FontSizeBestFit As Boolean
        Public Property HorizontalAlign As StringAlignment = StringAlignment.Center
        Public Property VerticalAlign As StringAlignment = StringAlignment.Center
    End Class

    Public Class LineStyle
        Public Property DrawStyle As LineDrawStyle
    End Class

    Public Class ChartMargins
        Public Property Left As Integer
        Public Property Right As Integer
        Public Property Top As Integer
        Public Property Bottom As Integer
    End Class

End Namespace

Namespace Infragistics.UltraChart.[Shared].Events

    Public Class ChartDataInvalidEventArgs
        Inherits EventArgs
        Public Property Text As String
        Public Property LabelStyle As New LabelStyle
    End Class

End Namespace

Namespace Infragistics.UltraChart.Resources.Appearance

    ''' <summary>Shared shape of the plain appearance settings: each keeps the value it is given.</summary>
    Public Class ChartAppearanceBase
        Public Property Font As Font
        Public Property FontColor As Color
        Public Property HorizontalAlign As StringAlignment
        Public Property VerticalAlign As StringAlignment
        Public Property Orientation As TextOrientation
        Public Property FormatString As String
        Public Property ItemFormatString As String
        Public Property Text As String
        Public Property Color As Color
        Public Property AlphaLevel As Byte
        Public Property DrawStyle As LineDrawStyle
        Public Property Visible As Boolean = True
    End Class

    Public Class AxisLabelLayoutAppearance
        Public Property Behavior As AxisLabelLayoutBehaviors
    End Class

    Public Class AxisLabelAppearanceBase
        Inherits ChartAppearanceBase
        Public ReadOnly Property Layout As New AxisLabelLayoutAppearance
    End Class

    Public Class AxisSeriesLabelAppearance
        Inherits AxisLabelAppearanceBase
    End Class

    Public Class AxisLabelAppearance
        Inherits AxisLabelAppearanceBase
        Public ReadOnly Property SeriesLabels As New AxisSeriesLabelAppearance
    End Class

    Public Class GridlinesAppearance
        Inherits ChartAppearanceBase
    End Class

    Public Class AxisAppearance
        Public Property Extent As Integer
        Public Property LineColor As Color
        Public Property LineEndCapStyle As LineCapStyle
        Public Property LineThickness As Integer
        Public Property RangeMin As Double
        Public Property RangeMax As Double
        Public Property RangeType As AxisRangeType
        Public Property TickmarkInterval As Double
        Public Property TickmarkIntervalType As AxisIntervalType
        Public Property TickmarkStyle As AxisTickStyle
        Public Property Visible As Boolean = True
        Public ReadOnly Property Labels As New AxisLabelAppearance
        Public ReadOnly Property MajorGridLines As New GridlinesAppearance
        Public ReadOnly Property MinorGridLines As New GridlinesAppearance
    End Class

    Public Class PaintElement
        Public Property ElementType As PaintElementType
        Public Property Fill As Color
        Public Property FillOpacity As Byte
        Public Property Stroke As Color
        Public Property StrokeOpacity As Byte
        Public Property StrokeWidth As Integer
        Public Property Texture As TexturePresets
    End Class

    Public Class PaintElementCollection
        Inherits List(Of PaintElement)
    End Class

    Public Class ChartGridAppearance
        Public Property BackColor As Color
        Public Property PE As New PaintElement
        Public ReadOnly Property X As New AxisAppearance
        Public ReadOnly Property Y As New AxisAppearance
        Public ReadOnly Property Z As New AxisAppearance
        Public ReadOnly Property X2 As New AxisAppearance
        Public ReadOnly Property Y2 As New AxisAppearance
        Public ReadOnly Property Z2 As New AxisAppearance
    End Class

    Public Class BorderAppearance
        Public Property Color As Color
        Public Property Thickness As Integer
    End Class

    Public Class ChartTextAppearance
        Inherits ChartAppearanceBase
        Public Property ChartTextFont As Font
        Public Property Column As Integer
        Public Property Row As Integer
    End Class

    Public Class ChartTextCollection
        Inherits List(Of ChartTextAppearance)
    End Class

    Public Class SkinAppearance
        Public Property ApplyRowWise As Boolean
        Public ReadOnly Property PEs As New PaintElementCollection
    End Class

    Public Class ColorAppearance
        Public Property AlphaLevel As Byte
        Public Property ColorBegin As Color
        Public Property ColorEnd As Color
        Public Property ModelStyle As ColorModels
        Public ReadOnly Property Skin As New SkinAppearance
    End Class

    Public Class EmptyAppearance
        Public ReadOnly Property LineStyle As New LineStyle
    End Class

    Public Class DataAppearance
        Public Property MaxValue As Double
        Public Property MinValue As Double
        Public ReadOnly Property EmptyStyle As New EmptyAppearance
    End Class

    Public Class PieLabelAppearance
        Inherits ChartAppearanceBase
        Public Property LeaderLineColor As Color
    End Class

    Public Class DoughnutChartAppearance
        Public Property InnerRadius As Integer
        Public Property OthersCategoryPercent As Integer
        Public Property RadiusFactor As Integer
        Public ReadOnly Property Labels As New PieLabelAppearance
    End Class

    Public Class GradientEffect
    End Class

    Public Class EffectsCollection
        Inherits List(Of GradientEffect)
    End Class

    Public Class EffectsAppearance
        Public ReadOnly Property Effects As New EffectsCollection
    End Class

    Public Class LegendAppearance
        Inherits ChartAppearanceBase
        Public Property BackgroundColor As Color
        Public Property BorderColor As Color
        Public Property BorderThickness As Integer
        Public Property Location As LegendLocation
        Public Property SpanPercentage As Integer
        Public ReadOnly Property Margins As New ChartMargins
    End Class

    Public Class LineChartAppearance
        Public Property EndStyle As LineCapStyle
        Public Property StartStyle As LineCapStyle
        Public ReadOnly Property ChartText As New ChartTextCollection
    End Class

    Public Class TitleAppearance
        Inherits ChartAppearanceBase
    End Class

    Public Class View3DAppearance
        Public Property Outline As Boolean
        Public Property Perspective As Double
        Public Property Scale As Double
        Public Property XRotation As Double
        Public Property YRotation As Double
        Public Property ZRotation As Double
    End Class

    Public Class WinTooltipAppearance
        Inherits ChartAppearanceBase
        Public Property Display As TooltipDisplay
        Public Property HighlightFillColor As Color
        Public Property HighlightOutlineColor As Color
    End Class

End Namespace

Namespace Infragistics.Win.UltraWinChart

    ''' <summary>
    ''' The chart control. Setting DataSource or calling DataBind takes the data again; a DataTable with rows
    ''' and a numeric column is drawn as one labelled bar per row, anything else raises InvalidDataReceived
    ''' and shows the message the handler sets (EmptyChartText by default).
    ''' </summary>
    Public Class UltraChart
        Inherits Control
        Implements ISupportInitialize

        Public Event InvalidDataReceived(ByVal sender As Object, ByVal e As ChartDataInvalidEventArgs)

        Private wo_DataSource As Object
        Private wb_Dirty As Boolean = True
        Private wo_Invalid As ChartDataInvalidEventArgs  ' set while the data is empty

        Public Property ChartType As ChartType
        Public Property EmptyChartText As String = "No data"
        Public Property ScrollBarImage As Image
        Public Property DoughnutChart As New DoughnutChartAppearance
        Public Property LineChart As New LineChartAppearance
        Public Property Transform3D As New View3DAppearance
        Public ReadOnly Property Axis As New ChartGridAppearance
        Public ReadOnly Property Border As New BorderAppearance
        Public ReadOnly Property ColorModel As New ColorAppearance
        Public ReadOnly Property Data As New DataAppearance
        Public ReadOnly Property Effects As New EffectsAppearance
        Public ReadOnly Property Legend As New LegendAppearance
        Public ReadOnly Property TitleBottom As New TitleAppearance
        Public ReadOnly Property Tooltips As New WinTooltipAppearance

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.White
        End Sub

        Public Property DataSource As Object
            Get
                Return wo_DataSource
            End Get
            Set(value As Object)
                wo_DataSource = value
                wb_Dirty = True
                Invalidate()
            End Set
        End Property

        ''' <summary>Takes the data again; raises InvalidDataReceived when there is nothing to draw.</summary>
        Public Sub DataBind()
            wb_Dirty = False
            wo_Invalid = Nothing
            Dim lo_Table As DataTable = TryCast(wo_DataSource, DataTable)
            If lo_Table Is Nothing OrElse lo_Table.Rows.Count = 0 OrElse wf_ValueColumn(lo_Table) < 0 Then
                Dim lo_Args As New ChartDataInvalidEventArgs With {.Text = EmptyChartText}
                RaiseEvent InvalidDataReceived(Me, lo_Args)
                wo_Invalid = lo_Args
            End If
            Invalidate()
        End Sub

        ''' <summary>A Bitmap of what the control shows.</summary>
        Public ReadOnly Property Image As Image
            Get
                Dim lo_Bitmap As New Bitmap(Math.Max(1, Width), Math.Max(1, Height))
                Using lo_G As Graphics = Graphics.FromImage(lo_Bitmap)
                    wp_Draw(lo_G)
                End Using
                Return lo_Bitmap
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            wp_Draw(e.Graphics)
            MyBase.OnPaint(e)
        End Sub

        ' index of the first numeric column (typed, else holding only numbers), -1 when there is none
        Private Shared Function wf_ValueColumn(ByVal lo_Table As DataTable) As Integer
            For ll_I As Integer = 0 To lo_Table.Columns.Count - 1
                Select Case Type.GetTypeCode(lo_Table.Columns(ll_I).DataType)
                    Case TypeCode.Byte, TypeCode.Int16, TypeCode.Int32, TypeCode.Int64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                        Return ll_I
                End Select
            Next
            For ll_I As Integer = 1 To lo_Table.Columns.Count - 1
                Dim lb_Numeric As Boolean = True
                For Each lo_Row As DataRow In lo_Table.Rows
                    If Not (IsDBNull(lo_Row(ll_I)) OrElse IsNumeric(lo_Row(ll_I))) Then lb_Numeric = False : Exit For
                Next
                If lb_Numeric Then Return ll_I
            Next
            Return -1
        End Function

        Private Sub wp_Draw(ByVal lo_G As Graphics)
            If wb_Dirty Then DataBind()
            lo_G.Clear(BackColor)
            Dim lo_Rect As New Rectangle(0, 0, Width, Height)
            If wo_Invalid IsNot Nothing Then
                Dim lo_Style As LabelStyle = wo_Invalid.LabelStyle
                Using lo_Format As New StringFormat With {.Alignment = lo_Style.HorizontalAlign, .LineAlignment = lo_Style.VerticalAlign}, lo_Brush As New SolidBrush(lo_Style.FontColor)
                    lo_G.DrawString(wo_Invalid.Text, lo_Style.Font, lo_Brush, lo_Rect, lo_Format)
                End Using
                Return
            End If
            Dim lo_Table As DataTable = DirectCast(wo_DataSource, DataTable)
            Dim ll_Value As Integer = wf_ValueColumn(lo_Table)
            Dim ll_Label As Integer = If(ll_Value = 0 AndAlso lo_Table.Columns.Count > 1, 1, 0)
            Dim ld_Max As Double = 0
            For Each lo_Row As DataRow In lo_Table.Rows
                If Not IsDBNull(lo_Row(ll_Value)) Then ld_Max = Math.Max(ld_Max, Math.Abs(CDbl(lo_Row(ll_Value))))
            Next
            Dim ll_RowH As Integer = Math.Max(12, Math.Min(24, (Height - 8) \ lo_Table.Rows.Count))
            Dim ll_TextW As Integer = Width \ 3
            Dim ll_Y As Integer = 4
            Using lo_Font As New Font("Microsoft Sans Serif", 8), lo_Brush As New SolidBrush(Color.SteelBlue)
                For Each lo_Row As DataRow In lo_Table.Rows
                    Dim ld_V As Double = If(IsDBNull(lo_Row(ll_Value)), 0, CDbl(lo_Row(ll_Value)))
                    lo_G.DrawString(Convert.ToString(lo_Row(ll_Label)), lo_Font, Brushes.Black, New RectangleF(2, ll_Y, ll_TextW - 4, ll_RowH))
                    Dim ll_BarW As Integer = If(ld_Max = 0, 0, CInt((Width - ll_TextW - 60) * Math.Abs(ld_V) / ld_Max))
                    lo_G.FillRectangle(lo_Brush, ll_TextW, ll_Y + 2, Math.Max(0, ll_BarW), ll_RowH - 4)
                    lo_G.DrawString(ld_V.ToString("0.##"), lo_Font, Brushes.Black, ll_TextW + Math.Max(0, ll_BarW) + 2, ll_Y)
                    ll_Y += ll_RowH
                    If ll_Y > Height Then Exit For
                Next
            End Using
        End Sub

    End Class

End Namespace
