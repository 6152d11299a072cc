' Stand-in for the Infragistics group boxes (Infragistics.Win.Misc), the dock manager (Infragistics.Win.UltraWinDock,
' which holds no panes in this program) and the formatted text editor (type only), written from the program's
' callers. The expandable group box collapses to its header and expands back to ExpandedSize.
Imports System.ComponentModel
Imports Infragistics.Win

Namespace Infragistics.Win.Misc

    Public Enum GroupBoxBorderStyle
        [Default] = 0
        None = 1
        Rectangular = 2
        Rectangular2 = 3
        RectangularSolid = 4
        RectangularInset = 5
        RectangularRaised = 6
        RectangularSoft = 7
        RaisedSoft = 8
        Rounded = 9
        Rounded4 = 10
        RoundedSolid = 11
        RoundedSoftRectangle = 12
        HeaderDoubleSolid = 13
        UltraFlat = 14
        Office2007Ribbon = 15
    End Enum
    Public Enum GroupBoxExpansionIndicator
        [Default] = 0
        None = 1
        Near = 2
        Far = 3
    End Enum
    Public Enum GroupBoxHeaderClickAction
        [Default] = 0
        None = 1
        ToggleExpansion = 2
    End Enum
    Public Enum GroupBoxHeaderPosition
        [Default] = 0
        TopInsideBorder = 1
        TopOnBorder = 2
        LeftOutsideBorder = 3
    End Enum
    Public Enum GroupBoxViewStyle
        [Default] = 0
        Office2000 = 1
        Office2003 = 2
        VisualStudio2005 = 3
        Office2007 = 4
        XP = 5
        WindowsVista = 6
    End Enum

    ''' <summary>A plain group box; its back/fore colours come from its appearances.</summary>
    Public Class UltraGroupBox
        Inherits GroupBox
        Implements ISupportInitialize
        Public Property Appearance As New Appearance()
        Public Property ContentAreaAppearance As New Appearance()
        Public Property HeaderAppearance As New Appearance()
        ''' <summary>
        ''' BorderStyle, HeaderBorderStyle, HeaderPosition and ViewStyle are only stored in this
        ''' stub, and the frame stays the WinForms GroupBox one, unlike Infragistics, which draws
        ''' the border and header by these settings.
        ''' </summary>
        Public Shadows Property BorderStyle As GroupBoxBorderStyle
        Public Property HeaderBorderStyle As UIElementBorderStyle
        Public Property HeaderPosition As GroupBoxHeaderPosition
        Public Property ViewStyle As GroupBoxViewStyle

        Private Sub wp_ApplyColours()
            Dim lo_Back As Color = If(ContentAreaAppearance.BackColor.IsEmpty, Appearance.BackColor, ContentAreaAppearance.BackColor)
            If Not lo_Back.IsEmpty Then BackColor = lo_Back
            If Not Appearance.ForeColor.IsEmpty Then ForeColor = Appearance.ForeColor
        End Sub
        Protected Overrides Sub OnCreateControl()
            wp_ApplyColours()
            MyBase.OnCreateControl()
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            wp_ApplyColours()
        End Sub
    End Class

    ''' <summary>Content area of an expandable group box (docked to fill below the header).</summary>
    Public Class UltraExpandableGroupBoxPanel
        Inherits Panel
    End Class

    ''' <summary>A box with a header; Expanded = False shrinks it to the header, True restores ExpandedSize.
    ''' A click on the header toggles when HeaderClickAction is ToggleExpansion.</summary>
    Public Class UltraExpandableGroupBox
        Inherits Control
        Implements ISupportInitialize

        Private lb_Expanded As Boolean = True
        Private lb_Init As Boolean
        Private wo_ExpandedSize As Size = Size.Empty
        Private wo_DownAt As Point
        Public Property Appearance As New Appearance()
        Public Property ContentAreaAppearance As New Appearance()
        Public Property HeaderAppearance As New Appearance()
        Public Property HeaderCollapsedAppearance As New Appearance()
        Public Property HeaderExpandedAppearance As New Appearance()
        Public Property HeaderHotTrackingAppearance As New Appearance()
        Public Property BackColorInternal As Color
        ''' <summary>
        ''' ExpansionIndicator is only stored, and this stub always draws the indicator at the far
        ''' end of the header, unlike Infragistics, which honours None, Near and Far.
        ''' </summary>
        Public Property ExpansionIndicator As GroupBoxExpansionIndicator
        Public Property ExpansionIndicatorCollapsed As Image
        Public Property ExpansionIndicatorExpanded As Image
        Public Property HeaderBorderStyle As UIElementBorderStyle
        Public Property HeaderClickAction As GroupBoxHeaderClickAction
        ''' <summary>
        ''' UseHotTracking, UseOsThemes, ViewStyle and HeaderHotTrackingAppearance are stored but
        ''' never read by this stub's painting, unlike Infragistics, which draws the header by them.
        ''' </summary>
        Public Property UseHotTracking As DefaultableBoolean
        Public Property UseOsThemes As DefaultableBoolean
        Public Property ViewStyle As GroupBoxViewStyle

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        ''' <summary>The content panel docks below the header.</summary>
        Public Overrides ReadOnly Property DisplayRectangle As Rectangle
            Get
                Return New Rectangle(1, HeaderHeight, Math.Max(0, Width - 2), Math.Max(0, Height - HeaderHeight - 1))
            End Get
        End Property

        Private ReadOnly Property HeaderHeight As Integer
            Get
                Return Math.Max(22, Font.Height + 8)
            End Get
        End Property

        Public Property ExpandedSize As Size
            Get
                Return wo_ExpandedSize
            End Get
            Set(value As Size)
                wo_ExpandedSize = value
                If lb_Expanded AndAlso Not lb_Init AndAlso Not value.IsEmpty Then Size = value
            End Set
        End Property

        Public Property Expanded As Boolean
            Get
                Return lb_Expanded
            End Get
            Set(value As Boolean)
                If value = lb_Expanded Then Return
                lb_Expanded = value
                If lb_Init Then Return
                wp_ApplyExpansion(True)
            End Set
        End Property

        Private Sub wp_ApplyExpansion(ByVal saveSize As Boolean)
            If lb_Expanded Then
                If Not wo_ExpandedSize.IsEmpty Then Size = New Size(Width, wo_ExpandedSize.Height)
            Else
                If saveSize AndAlso Height > HeaderHeight Then wo_ExpandedSize = Size
                Height = HeaderHeight
            End If
            For Each lo_Ctl As Control In Controls
                lo_Ctl.Visible = lb_Expanded
            Next
            Invalidate()
        End Sub

        Private Sub wp_ApplyColours()
            If ContentAreaAppearance.BackColor.IsEmpty Then Return
            For Each lo_Ctl As Control In Controls
                If TypeOf lo_Ctl Is UltraExpandableGroupBoxPanel Then lo_Ctl.BackColor = ContentAreaAppearance.BackColor
            Next
        End Sub

        Protected Overrides Sub OnCreateControl()
            wp_ApplyColours()
            MyBase.OnCreateControl()
            PerformLayout()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim lo_Head As Appearance = If(lb_Expanded, HeaderExpandedAppearance, HeaderCollapsedAppearance)
            Dim lo_Back As Color = If(lo_Head.BackColor.IsEmpty, HeaderAppearance.BackColor, lo_Head.BackColor)
            If lo_Back.IsEmpty Then lo_Back = SystemColors.ControlLight
            Dim lo_Fore As Color = If(lo_Head.ForeColor.IsEmpty, HeaderAppearance.ForeColor, lo_Head.ForeColor)
            If lo_Fore.IsEmpty Then lo_Fore = ForeColor
            Dim lo_Rect As New Rectangle(0, 0, Width, HeaderHeight)
            Using lo_Brush As New SolidBrush(lo_Back)
                e.Graphics.FillRectangle(lo_Brush, lo_Rect)
            End Using
            Dim lo_Image As Image = If(lb_Expanded, ExpansionIndicatorExpanded, ExpansionIndicatorCollapsed)
            Dim ll_TextRight As Integer = Width - 4
            If lo_Image IsNot Nothing Then
                Dim ll_Size As Integer = Math.Min(HeaderHeight - 4, Math.Max(lo_Image.Height, 8))
                e.Graphics.DrawImage(lo_Image, New Rectangle(Width - ll_Size - 4, (HeaderHeight - ll_Size) \ 2, ll_Size, ll_Size))
                ll_TextRight -= ll_Size + 4
            Else
                TextRenderer.DrawText(e.Graphics, If(lb_Expanded, "▲", "▼"), Font, New Rectangle(Width - 20, 0, 18, HeaderHeight), lo_Fore, TextFormatFlags.VerticalCenter)
                ll_TextRight -= 20
            End If
            TextRenderer.DrawText(e.Graphics, Text, Font, New Rectangle(4, 0, Math.Max(0, ll_TextRight - 4), HeaderHeight), lo_Fore, TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
            e.Graphics.DrawRectangle(SystemPens.ControlDark, 0, 0, Width - 1, Height - 1)
            MyBase.OnPaint(e)
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            wo_DownAt = Control.MousePosition
            MyBase.OnMouseDown(e)
        End Sub

        ''' <summary>A click on the header that did not drag the box toggles it.</summary>
        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            Dim lo_Now As Point = Control.MousePosition
            If e.Button = MouseButtons.Left AndAlso e.Y < HeaderHeight AndAlso HeaderClickAction = GroupBoxHeaderClickAction.ToggleExpansion AndAlso
               Math.Abs(lo_Now.X - wo_DownAt.X) <= 3 AndAlso Math.Abs(lo_Now.Y - wo_DownAt.Y) <= 3 Then
                Expanded = Not Expanded
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            lb_Init = True
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            lb_Init = False
            If wo_ExpandedSize.IsEmpty Then wo_ExpandedSize = Size
            If Not lb_Expanded Then wp_ApplyExpansion(False)
        End Sub
    End Class

End Namespace

Namespace Infragistics.Win.UltraWinDock

    Public Enum CaptionStyle
        [Default] = 0
        Normal = 1
        Small = 2
    End Enum

    ''' <summary>Dock manager with no panes: settings are kept.</summary>
    Public Class UltraDockManager
        Inherits Component
        Implements ISupportInitialize
        Public Property CaptionButtonStyle As UIElementButtonStyle
        Public Property CaptionStyle As CaptionStyle
        Public Property HostControl As Control
        Public Property ShowCloseButton As Boolean
        Public Property ShowPinButton As Boolean
        Public Property SplitterBarWidth As Integer
        Public Property UnpinnedTabAreaAppearance As Appearance
        Public Sub New()
        End Sub
        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        ''' <summary>
        ''' Empty in this stub, and with no panes none of the stored settings reaches a control,
        ''' unlike Infragistics, which docks its panes to HostControl.
        ''' </summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class UnpinnedTabArea
        Inherits Control
        Public Property Owner As UltraDockManager
    End Class

    ''' <summary>Fly-out host of unpinned panes; there are none, so it stays hidden.</summary>
    Public Class AutoHideControl
        Inherits Control
        Public Property Owner As UltraDockManager
        Public Sub New()
            Visible = False
        End Sub
    End Class

End Namespace

Namespace Infragistics.Win.FormattedLinkLabel
    ''' <summary>Declared by a designer only; never built or used.</summary>
    Public Class UltraFormattedTextEditor
        Inherits Control
    End Class
End Namespace
