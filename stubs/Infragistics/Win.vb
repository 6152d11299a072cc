' Stand-in for the core Infragistics.Win namespace (Appearance, FontData, shared enums), written from the
' program's callers: appearance values are kept; a few of them are applied by the stub controls.
Namespace Infragistics.Win

    Public Enum DefaultableBoolean
        [Default] = 0
        [True] = 1
        [False] = 2
    End Enum

    Public Enum Alpha
        [Default] = 0
        Opaque = 1
        Transparent = 2
        UseAlphaLevel = 3
    End Enum

    Public Enum AutoCompleteMode
        [Default] = 0
        None = 1
        Append = 2
        Suggest = 3
        SuggestAppend = 4
    End Enum

    Public Enum BackHatchStyle
        [Default] = 0
        None = 1
    End Enum

    Public Enum GradientAlignment
        [Default] = 0
        Element = 1
        Client = 2
        Container = 3
        Form = 4
    End Enum

    Public Enum GradientStyle
        [Default] = 0
        None = 1
        Vertical = 2
        Horizontal = 3
        ForwardDiagonal = 4
        BackwardDiagonal = 5
        Elliptical = 6
        Rectangular = 7
        Circular = 8
        VerticalBump = 9
        HorizontalBump = 10
        GlassTop20 = 11
        GlassTop37 = 12
        GlassTop50 = 13
    End Enum

    Public Enum HAlign
        [Default] = 0
        Left = 1
        Center = 2
        Right = 3
    End Enum

    Public Enum HeaderStyle
        [Default] = 0
        Standard = 1
        WindowsXPCommand = 2
        WindowsVista = 3
    End Enum

    Public Enum TextTrimming
        [Default] = 0
        None = 1
        Character = 2
        Word = 3
        EllipsisCharacter = 4
        EllipsisWord = 5
        EllipsisPath = 6
    End Enum

    Public Enum UIElementBorderStyle
        [Default] = 0
        None = 1
        Solid = 2
        Inset = 3
        Raised = 4
        InsetSoft = 5
        RaisedSoft = 6
        Dotted = 7
        Dashed = 8
        Etched = 9
        Rounded1 = 10
        Rounded1Etched = 11
        Rounded4 = 12
        Rounded4Thick = 13
        TwoColor = 14
        WindowsVista = 15
    End Enum

    Public Enum UIElementButtonStyle
        [Default] = 0
        Button = 1
        Flat = 2
        WindowsXPToolbarButton = 3
    End Enum

    ''' <summary>Font settings of an Appearance.</summary>
    Public Class FontData
        Public Property Bold As DefaultableBoolean = DefaultableBoolean.Default
        Public Property Italic As DefaultableBoolean = DefaultableBoolean.Default
        Public Property Name As String = ""
        Public Property SizeInPoints As Single = 0

        ''' <summary>Designer form of Bold ("True"/"False").</summary>
        Public Property BoldAsString As String
            Get
                Return Bold.ToString()
            End Get
            Set(value As String)
                Bold = CType([Enum].Parse(GetType(DefaultableBoolean), value, True), DefaultableBoolean)
            End Set
        End Property

        ''' <summary>A font built from these settings over a base font.</summary>
        Public Function ToFont(ByVal baseFont As Font) As Font
            If baseFont Is Nothing Then baseFont = Control.DefaultFont
            Dim ls_Name As String = If(String.IsNullOrEmpty(Name), baseFont.Name, Name)
            Dim ll_Size As Single = If(SizeInPoints > 0, SizeInPoints, baseFont.SizeInPoints)
            Dim lo_Style As FontStyle = baseFont.Style
            If Bold = DefaultableBoolean.True Then lo_Style = lo_Style Or FontStyle.Bold
            If Bold = DefaultableBoolean.False Then lo_Style = lo_Style And Not FontStyle.Bold
            If ls_Name = baseFont.Name AndAlso ll_Size = baseFont.SizeInPoints AndAlso lo_Style = baseFont.Style Then Return baseFont
            Try
                Return New Font(ls_Name, ll_Size, lo_Style, GraphicsUnit.Point)
            Catch ex As Exception
                Return baseFont
            End Try
        End Function
    End Class

    ''' <summary>Colours, gradient, border and font of an element (values are kept).</summary>
    Public Class Appearance
        Public Property BackColor As Color = Color.Empty
        Public Property BackColor2 As Color = Color.Empty
        Public Property BackGradientAlignment As GradientAlignment
        Public Property BackGradientStyle As GradientStyle
        Public Property BackHatchStyle As BackHatchStyle
        Public Property BorderAlpha As Alpha
        Public Property BorderColor As Color = Color.Empty
        Public Property BorderColor2 As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
        Public Property Image As Object
        Public Property TextHAlign As HAlign
        Public Property TextTrimming As TextTrimming
        Public ReadOnly Property FontData As New FontData()

        ''' <summary>Designer form of TextHAlign ("Left"/"Center"/"Right").</summary>
        Public Property TextHAlignAsString As String
            Get
                Return TextHAlign.ToString()
            End Get
            Set(value As String)
                TextHAlign = CType([Enum].Parse(GetType(HAlign), value, True), HAlign)
            End Set
        End Property

        ''' <summary>Alignment for a DataGridView cell style, or NotSet.</summary>
        Friend Function ToContentAlignment() As DataGridViewContentAlignment
            Select Case TextHAlign
                Case HAlign.Left : Return DataGridViewContentAlignment.MiddleLeft
                Case HAlign.Center : Return DataGridViewContentAlignment.MiddleCenter
                Case HAlign.Right : Return DataGridViewContentAlignment.MiddleRight
            End Select
            Return DataGridViewContentAlignment.NotSet
        End Function
    End Class

    ''' <summary>An integer that may be left at its default.</summary>
    Public Structure DefaultableInteger
        Private ll_Value As Integer
        Private lb_Set As Boolean
        Public Sub New(ByVal value As Integer)
            ll_Value = value
            lb_Set = True
        End Sub
        Public ReadOnly Property Value As Integer
            Get
                Return ll_Value
            End Get
        End Property
        Public ReadOnly Property IsDefault As Boolean
            Get
                Return Not lb_Set
            End Get
        End Property
    End Structure

    ''' <summary>Four margins (values are kept).</summary>
    Public Class Margins
        Public Property Left As Integer
        Public Property Right As Integer
        Public Property Top As Integer
        Public Property Bottom As Integer
    End Class

End Namespace
