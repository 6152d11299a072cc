' Stand-in for the Infragistics tab control (Infragistics.Win.UltraWinTabControl, .UltraWinTabs), written from
' the program's callers: a control that draws a strip of tab headers (top or left) and shows the page of the
' selected tab; tabs can be selected (raising SelectedTabChanged), hidden and renamed. Looks are kept only.
Imports System.ComponentModel
Imports Infragistics.Win

Namespace Infragistics.Win.UltraWinTabs
    Public Enum TabOrientation
        [Default] = 0
        TopLeft = 1
        TopRight = 2
        BottomLeft = 3
        BottomRight = 4
        LeftTop = 5
        LeftBottom = 6
        RightTop = 7
        RightBottom = 8
    End Enum
    Public Enum TextOrientation
        [Default] = 0
        Horizontal = 1
        VerticalLeftFacing = 2
        VerticalRightFacing = 3
    End Enum
End Namespace

Namespace Infragistics.Win.UltraWinTabControl

    Public Enum UltraTabControlStyle
        [Default] = 0
        Flat = 1
        Wizard = 2
        PropertyPage = 3
        Excel = 4
        StateButtons = 5
        VisualStudio = 6
        OneNote = 7
        WindowsXPOffice = 8
        ExcelFromOffice2003 = 9
        VisualStudio2005 = 10
        Office2007Ribbon = 11
        NotePage = 12
    End Enum
    Public Enum ViewStyle
        [Default] = 0
        Standard = 1
        Office2003 = 2
        VisualStudio2005 = 3
        Office2007 = 4
    End Enum

    Public Class SelectedTabChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Tab As UltraTab
        Public ReadOnly Property PreviousSelectedTab As UltraTab
        Public Sub New(ByVal tab As UltraTab, ByVal previous As UltraTab)
            Me.Tab = tab
            PreviousSelectedTab = previous
        End Sub
    End Class

    ''' <summary>The panel shown when its tab is selected.</summary>
    Public Class UltraTabPageControl
        Inherits Panel
    End Class

    ''' <summary>Controls shared by every page (none in this program; kept hidden).</summary>
    Public Class UltraTabSharedControlsPage
        Inherits Panel
    End Class

    Public Class UltraTab
        Private ls_Text As String = ""
        Private lb_Visible As Boolean = True
        Friend Owner As UltraTabControl
        Public Property Key As String = ""
        Public Property TabPage As UltraTabPageControl
        Public Property FixedWidth As Integer
        ''' <summary>
        ''' ToolTipText, Appearance, ActiveAppearance and ClientAreaAppearance are only stored, and
        ''' this stub paints every tab from the control's colours with no tooltip, unlike
        ''' Infragistics, which applies them per tab.
        ''' </summary>
        Public Property ToolTipText As String
        Public Property Appearance As New Appearance()
        Public Property ActiveAppearance As New Appearance()
        Public Property ClientAreaAppearance As New Appearance()

        Public Sub New()
        End Sub
        Public Sub New(ByVal isSharedPage As Boolean)
        End Sub

        Public Property Text As String
            Get
                Return ls_Text
            End Get
            Set(value As String)
                ls_Text = value
                If Owner IsNot Nothing Then Owner.wp_Refresh()
            End Set
        End Property

        ''' <summary>A hidden tab has no header; hiding the selected tab selects the next shown one.</summary>
        Public Property Visible As Boolean
            Get
                Return lb_Visible
            End Get
            Set(value As Boolean)
                If lb_Visible = value Then Return
                lb_Visible = value
                If Owner IsNot Nothing Then Owner.wp_TabVisibleChanged(Me)
            End Set
        End Property

        Public Property Selected As Boolean
            Get
                Return Owner IsNot Nothing AndAlso Owner.SelectedTab Is Me
            End Get
            Set(value As Boolean)
                If value AndAlso Owner IsNot Nothing Then Owner.wp_Select(Me, True)
            End Set
        End Property
    End Class

    Public Class UltraTabsCollection
        Inherits ObjectModel.Collection(Of UltraTab)
        Private ReadOnly wo_Owner As UltraTabControl
        Friend Sub New(ByVal owner As UltraTabControl)
            wo_Owner = owner
        End Sub

        Default Public Overloads ReadOnly Property Item(ByVal key As String) As UltraTab
            Get
                For Each lo_Tab As UltraTab In Me
                    If String.Equals(lo_Tab.Key, key, StringComparison.OrdinalIgnoreCase) Then Return lo_Tab
                Next
                Throw New ArgumentException("Key not found: '" & key & "'" & vbCrLf & "Parameter name: key")
            End Get
        End Property

        Public Sub AddRange(ByVal tabs As UltraTab())
            For Each lo_Tab As UltraTab In tabs
                Add(lo_Tab)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As UltraTab)
            item.Owner = wo_Owner
            MyBase.InsertItem(index, item)
            wo_Owner.wp_TabsChanged()
        End Sub
    End Class

    ''' <summary>Lookup of the shown tabs by key (falls back to any tab with that key).</summary>
    Public Class VisibleTabsCollection
        Private ReadOnly wo_Owner As UltraTabControl
        Friend Sub New(ByVal owner As UltraTabControl)
            wo_Owner = owner
        End Sub
        Default Public ReadOnly Property Item(ByVal key As String) As UltraTab
            Get
                For Each lo_Tab As UltraTab In wo_Owner.Tabs
                    If lo_Tab.Visible AndAlso String.Equals(lo_Tab.Key, key, StringComparison.OrdinalIgnoreCase) Then Return lo_Tab
                Next
                Return wo_Owner.Tabs(key)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return wo_Owner.Tabs.Where(Function(t) t.Visible).Count()
            End Get
        End Property
    End Class

    Public Class UltraTabControl
        Inherits Control
        Implements ISupportInitialize

        Private wo_Selected As UltraTab
        Private lb_Init As Boolean
        Public ReadOnly Property Tabs As UltraTabsCollection
        Public ReadOnly Property VisibleTabs As VisibleTabsCollection
        Public ReadOnly Property TabPageMargins As New Margins()
        Public Property SharedControlsPage As UltraTabSharedControlsPage
        ''' <summary>
        ''' This stub stores the active-tab, client-area and hot-track appearances, SpaceBeforeTabs,
        ''' SpaceAfterTabs, TabPageMargins, Style, ViewStyle and UseHotTracking but never reads
        ''' them, and it draws plain rectangles, unlike Infragistics, which lays out and draws the
        ''' tabs by these settings.
        ''' </summary>
        Public Property ActiveTabAppearance As New Appearance()
        Public Property Appearance As New Appearance()
        Public Property ClientAreaAppearance As New Appearance()
        Public Property HotTrackAppearance As New Appearance()
        Public Property HotTrackCloseButtonAppearance As New Appearance()
        Public Property SelectedTabAppearance As New Appearance()
        Public Property TabHeaderAreaAppearance As New Appearance()
        Public Property SpaceAfterTabs As DefaultableInteger
        Public Property SpaceBeforeTabs As DefaultableInteger
        Public Property Style As UltraTabControlStyle
        ''' <summary>
        ''' Only LeftTop and LeftBottom change the layout in this stub, and the Bottom and Right
        ''' orientations still draw the strip along the top, unlike Infragistics, which places it on
        ''' the named side. TextOrientation is only stored.
        ''' </summary>
        Public Property TabOrientation As UltraWinTabs.TabOrientation
        Public Property TabPadding As Size
        Public Property TextOrientation As UltraWinTabs.TextOrientation
        Public Property UseHotTracking As DefaultableBoolean
        Public Property ViewStyle As ViewStyle
        Public Event SelectedTabChanged(ByVal sender As Object, ByVal e As SelectedTabChangedEventArgs)

        Public Sub New()
            Tabs = New UltraTabsCollection(Me)
            VisibleTabs = New VisibleTabsCollection(Me)
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        ''' <summary>
        ''' This property is read-only in this stub, so code must select a tab through
        ''' UltraTab.Selected, unlike Infragistics, where SelectedTab can also be set.
        ''' </summary>
        Public ReadOnly Property SelectedTab As UltraTab
            Get
                Return wo_Selected
            End Get
        End Property

        Private ReadOnly Property IsLeft As Boolean
            Get
                Return TabOrientation = UltraWinTabs.TabOrientation.LeftTop OrElse TabOrientation = UltraWinTabs.TabOrientation.LeftBottom
            End Get
        End Property

        Private ReadOnly Property HeaderHeight As Integer
            Get
                Return Font.Height + 8 + TabPadding.Height
            End Get
        End Property

        Private Function wf_TabWidth(ByVal tab As UltraTab) As Integer
            If tab.FixedWidth > 0 Then Return tab.FixedWidth
            Return TextRenderer.MeasureText(tab.Text, Font).Width + 16 + 2 * TabPadding.Width
        End Function

        ''' <summary>Header rectangles of the shown tabs, in order.</summary>
        Private Function wf_TabRects() As List(Of KeyValuePair(Of UltraTab, Rectangle))
            Dim lo_List As New List(Of KeyValuePair(Of UltraTab, Rectangle))
            Dim ll_Pos As Integer = 0
            Dim ll_Strip As Integer = wf_StripSize()
            For Each lo_Tab As UltraTab In Tabs
                If Not lo_Tab.Visible Then Continue For
                Dim lo_Rect As Rectangle
                If IsLeft Then
                    lo_Rect = New Rectangle(0, ll_Pos, ll_Strip, HeaderHeight)
                    ll_Pos += HeaderHeight
                Else
                    lo_Rect = New Rectangle(ll_Pos, 0, wf_TabWidth(lo_Tab), HeaderHeight)
                    ll_Pos += lo_Rect.Width
                End If
                lo_List.Add(New KeyValuePair(Of UltraTab, Rectangle)(lo_Tab, lo_Rect))
            Next
            Return lo_List
        End Function

        Private Function wf_StripSize() As Integer
            If Not IsLeft Then Return HeaderHeight
            Dim ll_Max As Integer = 60
            For Each lo_Tab As UltraTab In Tabs
                If lo_Tab.Visible Then ll_Max = Math.Max(ll_Max, wf_TabWidth(lo_Tab))
            Next
            Return ll_Max
        End Function

        Private Function wf_PageRect() As Rectangle
            Dim ll_Strip As Integer = wf_StripSize()
            If IsLeft Then Return New Rectangle(ll_Strip, 0, Math.Max(0, Width - ll_Strip), Height)
            Return New Rectangle(0, ll_Strip, Width, Math.Max(0, Height - ll_Strip))
        End Function

        Friend Sub wp_TabsChanged()
            If wo_Selected Is Nothing Then wp_SelectFirst(False)
            wp_Refresh()
        End Sub

        Friend Sub wp_TabVisibleChanged(ByVal tab As UltraTab)
            If Not tab.Visible AndAlso tab Is wo_Selected Then
                wo_Selected = Nothing
                wp_SelectFirst(Not lb_Init)
            ElseIf tab.Visible AndAlso wo_Selected Is Nothing Then
                wp_SelectFirst(Not lb_Init)
            End If
            wp_Refresh()
        End Sub

        Private Sub wp_SelectFirst(ByVal raise As Boolean)
            For Each lo_Tab As UltraTab In Tabs
                If lo_Tab.Visible Then
                    wp_Select(lo_Tab, raise)
                    Return
                End If
            Next
        End Sub

        ''' <summary>Shows the tab's page; raises SelectedTabChanged when the selection changes.</summary>
        Friend Sub wp_Select(ByVal tab As UltraTab, ByVal raise As Boolean)
            If tab Is wo_Selected OrElse Not tab.Visible Then Return
            Dim lo_Previous As UltraTab = wo_Selected
            wo_Selected = tab
            wp_Refresh()
            If raise AndAlso Not lb_Init Then RaiseEvent SelectedTabChanged(Me, New SelectedTabChangedEventArgs(tab, lo_Previous))
        End Sub

        Friend Sub wp_Refresh()
            wp_ArrangePages()
            Invalidate()
        End Sub

        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            wp_ArrangePages()
            MyBase.OnLayout(e)
        End Sub

        ''' <summary>Puts every page in the page area; only the selected tab's page is visible.</summary>
        Private Sub wp_ArrangePages()
            Dim lo_Page As Rectangle = wf_PageRect()
            For Each lo_Ctl As Control In Controls
                If TypeOf lo_Ctl Is UltraTabSharedControlsPage Then
                    lo_Ctl.Visible = False
                ElseIf TypeOf lo_Ctl Is UltraTabPageControl Then
                    lo_Ctl.Bounds = lo_Page
                    lo_Ctl.Visible = (wo_Selected IsNot Nothing AndAlso wo_Selected.TabPage Is lo_Ctl)
                End If
            Next
        End Sub

        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            wp_ArrangePages()
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            wp_ArrangePages()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim lo_Back As Color = If(TabHeaderAreaAppearance.BackColor.IsEmpty, SystemColors.Control, TabHeaderAreaAppearance.BackColor)
            Dim lo_Sel As Color = If(SelectedTabAppearance.BackColor.IsEmpty, SystemColors.Window, SelectedTabAppearance.BackColor)
            Dim lo_Strip As Rectangle = If(IsLeft, New Rectangle(0, 0, wf_StripSize(), Height), New Rectangle(0, 0, Width, wf_StripSize()))
            Using lo_Brush As New SolidBrush(lo_Back)
                e.Graphics.FillRectangle(lo_Brush, lo_Strip)
            End Using
            For Each lo_Pair In wf_TabRects()
                Dim lo_Rect As Rectangle = lo_Pair.Value
                Dim lb_Sel As Boolean = lo_Pair.Key Is wo_Selected
                Using lo_Brush As New SolidBrush(If(lb_Sel, lo_Sel, SystemColors.ControlLight))
                    e.Graphics.FillRectangle(lo_Brush, lo_Rect)
                End Using
                e.Graphics.DrawRectangle(SystemPens.ControlDark, lo_Rect.X, lo_Rect.Y, lo_Rect.Width - 1, lo_Rect.Height - 1)
                Dim lo_Fore As Color = If(lb_Sel AndAlso Not SelectedTabAppearance.ForeColor.IsEmpty, SelectedTabAppearance.ForeColor, ForeColor)
                Dim lo_Font As Font = If(lb_Sel, New Font(Font, FontStyle.Bold), Font)
                TextRenderer.DrawText(e.Graphics, lo_Pair.Key.Text, lo_Font, lo_Rect, lo_Fore, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
                If lb_Sel Then lo_Font.Dispose()
            Next
            MyBase.OnPaint(e)
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            If e.Button = MouseButtons.Left Then
                For Each lo_Pair In wf_TabRects()
                    If lo_Pair.Value.Contains(e.Location) Then
                        wp_Select(lo_Pair.Key, True)
                        Exit For
                    End If
                Next
            End If
            MyBase.OnMouseDown(e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            lb_Init = True
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            lb_Init = False
            If wo_Selected Is Nothing Then wp_SelectFirst(False)
            wp_Refresh()
        End Sub
    End Class

End Namespace
