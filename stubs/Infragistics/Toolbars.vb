' Stand-in for the Infragistics toolbars manager (Infragistics.Win.UltraWinToolbars), written from the program's
' callers: at EndInit it draws the designer's main menu bar as a MenuStrip on the DockWithinContainer form.
' Tools with the same key share one SharedProps (Caption, Enabled, Visible shown on the menu items at once);
' a click on a menu item raises ToolClick with that tool. Tools("key") compares keys without case.
Imports System.ComponentModel
Imports Infragistics.Win

Namespace Infragistics.Win.UltraWinToolbars

    Public Enum DockedPosition
        Left = 0
        Right = 1
        Top = 2
        Bottom = 3
    End Enum
    Public Enum MenuAnimationStyle
        [Default] = 0
        None = 1
        Random = 2
        Unfold = 3
        Slide = 4
        Fade = 5
    End Enum
    Public Enum ToolDisplayStyle
        [Default] = 0
        ImageOnlyOnToolbars = 1
        ImageAndText = 2
        TextOnlyAlways = 3
        TextOnlyInMenus = 4
        DefaultForToolType = 5
    End Enum
    Public Enum ToolbarStyle
        [Default] = 0
        Office2000 = 1
        OfficeXP = 2
        Office2003 = 3
        VisualStudio2005 = 4
        Office2007 = 5
    End Enum

    Public Class AppearancesSmall
        Public Property Appearance As New Appearance()
        Public Property AppearanceOnMenu As New Appearance()
    End Class

    ''' <summary>Settings shared by every instance of a tool key; changes show on the drawn items.</summary>
    Public Class SharedProps
        Private ls_Caption As String = ""
        Private lb_Enabled As Boolean = True
        Private lb_Visible As Boolean = True
        Friend ReadOnly Items As New List(Of ToolStripItem)
        Public ReadOnly Property AppearancesSmall As New AppearancesSmall()
        Public Property DisplayStyle As ToolDisplayStyle
        Public Property Spring As Boolean

        Public Property Caption As String
            Get
                Return ls_Caption
            End Get
            Set(value As String)
                ls_Caption = If(value, "")
                For Each lo_Item As ToolStripItem In Items
                    lo_Item.Text = ls_Caption
                Next
            End Set
        End Property
        Public Property Enabled As Boolean
            Get
                Return lb_Enabled
            End Get
            Set(value As Boolean)
                lb_Enabled = value
                For Each lo_Item As ToolStripItem In Items
                    lo_Item.Enabled = value
                Next
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return lb_Visible
            End Get
            Set(value As Boolean)
                lb_Visible = value
                For Each lo_Item As ToolStripItem In Items
                    lo_Item.Visible = value
                Next
            End Set
        End Property
    End Class

    Public MustInherit Class ToolBase
        Public ReadOnly Property Key As String
        Public Property SharedProps As New SharedProps()
        Protected Sub New(ByVal key As String)
            Me.Key = key
        End Sub
    End Class

    Public Class ButtonTool
        Inherits ToolBase
        Public Sub New(ByVal key As String)
            MyBase.New(key)
        End Sub
    End Class

    Public Class LabelTool
        Inherits ToolBase
        Public Sub New(ByVal key As String)
            MyBase.New(key)
        End Sub
    End Class

    Public Class PopupMenuTool
        Inherits ToolBase
        Public ReadOnly Property Tools As New ToolsCollection()
        Public Sub New(ByVal key As String)
            MyBase.New(key)
        End Sub
    End Class

    Public Class ToolsCollection
        Inherits ObjectModel.Collection(Of ToolBase)
        Public Sub AddRange(ByVal tools As ToolBase())
            For Each lo_Tool As ToolBase In tools
                Add(lo_Tool)
            Next
        End Sub
    End Class

    ''' <summary>The manager's own tools; a key is looked up without case and must exist.</summary>
    Public Class RootToolsCollection
        Inherits ToolsCollection
        Friend Function wf_Find(ByVal key As String) As ToolBase
            For Each lo_Tool As ToolBase In Me
                If String.Equals(lo_Tool.Key, key, StringComparison.OrdinalIgnoreCase) Then Return lo_Tool
            Next
            Return Nothing
        End Function
        Default Public Overloads ReadOnly Property Item(ByVal key As String) As ToolBase
            Get
                Dim lo_Tool As ToolBase = wf_Find(key)
                If lo_Tool Is Nothing Then Throw New ArgumentException("Key not found: '" & key & "'" & vbCrLf & "Parameter name: key")
                Return lo_Tool
            End Get
        End Property
    End Class

    Public Class ToolbarSettings
        Public Property FillEntireRow As DefaultableBoolean
        Public Property HotTrackAppearance As New Appearance()
        Public Property PaddingBottom As Integer
        Public Property PaddingTop As Integer
        Public Property ToolSpacing As Integer
    End Class

    Public Class MenuSettings
        Public Property Appearance As New Appearance()
        Public Property HotTrackAppearance As New Appearance()
        Public Property ToolAppearance As New Appearance()
    End Class

    Public Class UltraToolbar
        Public ReadOnly Property Key As String
        Public ReadOnly Property NonInheritedTools As New ToolsCollection()
        Public ReadOnly Property Settings As New ToolbarSettings()
        Public Property DockedColumn As Integer
        Public Property DockedRow As Integer
        Public Property FloatingLocation As Point
        Public Property FloatingSize As Size
        Public Property IsMainMenuBar As Boolean
        Public Property Text As String
        Public Sub New(ByVal key As String)
            Me.Key = key
        End Sub
    End Class

    Public Class UltraToolbarsCollection
        Inherits ObjectModel.Collection(Of UltraToolbar)
        Public Sub AddRange(ByVal toolbars As UltraToolbar())
            For Each lo_Bar As UltraToolbar In toolbars
                Add(lo_Bar)
            Next
        End Sub
    End Class

    ''' <summary>Designer dock area; the menu is drawn by a MenuStrip instead, so the area stays hidden.</summary>
    Public Class UltraToolbarsDockArea
        Inherits Control
        Public Property ToolbarsManager As UltraToolbarsManager
        Public Property DockedPosition As DockedPosition
    End Class

    Public Class ToolClickEventArgs
        Inherits EventArgs
        Public ReadOnly Property Tool As ToolBase
        Public Sub New(ByVal tool As ToolBase)
            Me.Tool = tool
        End Sub
    End Class

    Public Class UltraToolbarsManager
        Inherits Component
        Implements ISupportInitialize

        Private wo_Strip As MenuStrip
        Public ReadOnly Property Tools As New RootToolsCollection()
        Public ReadOnly Property Toolbars As New UltraToolbarsCollection()
        Public ReadOnly Property ToolbarSettings As New ToolbarSettings()
        Public ReadOnly Property MenuSettings As New MenuSettings()
        Public Property Appearance As New Appearance()
        Public Property DesignerFlags As Integer
        Public Property DockWithinContainer As Control
        Public Property DockWithinContainerBaseType As Type
        Public Property LockToolbars As Boolean
        ''' <summary>
        ''' Style, MenuAnimationStyle, UseFlatMode and ShowFullMenusDelay are only stored here: the
        ''' MenuStrip keeps the default WinForms look and behaviour, whereas Infragistics draws and
        ''' animates its menus in the chosen style.
        ''' </summary>
        Public Property MenuAnimationStyle As MenuAnimationStyle
        Public Property ShowFullMenusDelay As Integer
        Public Property Style As ToolbarStyle
        Public Property UseFlatMode As DefaultableBoolean
        Public Event ToolClick(ByVal sender As Object, ByVal e As ToolClickEventArgs)

        Public Sub New()
        End Sub
        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            wp_BuildMenu()
        End Sub

        ''' <summary>Draws the main menu bar(s) as one MenuStrip docked at the top of the container.</summary>
        Private Sub wp_BuildMenu()
            ' The menu is built once, and only if DockWithinContainer is set by EndInit. Tools or
            ' toolbars added afterwards are never drawn in this stub, while Infragistics shows
            ' tools added at run time.
            If DockWithinContainer Is Nothing OrElse wo_Strip IsNot Nothing Then Return
            wo_Strip = New MenuStrip()
            wo_Strip.Name = "ms_" & DockWithinContainer.Name & "_Toolbars"
            Dim lo_Fore As Color = Color.Empty
            For Each lo_Ctl As Control In DockWithinContainer.Controls
                Dim lo_Area As UltraToolbarsDockArea = TryCast(lo_Ctl, UltraToolbarsDockArea)
                If lo_Area Is Nothing OrElse lo_Area.ToolbarsManager IsNot Me Then Continue For
                lo_Area.Visible = False
                If lo_Area.DockedPosition = DockedPosition.Top Then
                    wo_Strip.BackColor = lo_Area.BackColor
                    lo_Fore = lo_Area.ForeColor
                End If
            Next
            ' The tools of every toolbar go onto the one top MenuStrip in collection order.
            ' IsMainMenuBar, DockedRow, DockedColumn and the floating settings are ignored,
            ' whereas Infragistics shows each toolbar on its own, at its docked or floating place.
            For Each lo_Bar As UltraToolbar In Toolbars
                For Each lo_Tool As ToolBase In lo_Bar.NonInheritedTools
                    Dim lo_Item As ToolStripItem = wf_Item(lo_Tool, True, 0)
                    If Not lo_Fore.IsEmpty Then lo_Item.ForeColor = lo_Fore
                    wo_Strip.Items.Add(lo_Item)
                Next
            Next
            DockWithinContainer.Controls.Add(wo_Strip)
            Dim lo_Form As Form = TryCast(DockWithinContainer, Form)
            If lo_Form IsNot Nothing Then lo_Form.MainMenuStrip = wo_Strip
        End Sub

        ''' <summary>One drawn item for a tool instance: it takes the SharedProps of the root tool with
        ''' its key, and a popup takes the root popup's children.</summary>
        Private Function wf_Item(ByVal tool As ToolBase, ByVal onBar As Boolean, ByVal depth As Integer) As ToolStripItem
            Dim lo_Root As ToolBase = If(Tools.wf_Find(tool.Key), tool)
            If lo_Root IsNot tool Then
                If String.IsNullOrEmpty(lo_Root.SharedProps.Caption) Then lo_Root.SharedProps.Caption = tool.SharedProps.Caption
                tool.SharedProps = lo_Root.SharedProps
            End If
            Dim lo_Props As SharedProps = lo_Root.SharedProps
            Dim lo_Item As ToolStripItem
            If TypeOf tool Is LabelTool Then
                lo_Item = New ToolStripLabel()
            Else
                Dim lo_Menu As New ToolStripMenuItem()
                Dim lo_Popup As PopupMenuTool = TryCast(lo_Root, PopupMenuTool)
                If lo_Popup IsNot Nothing Then
                    Dim lo_Children As ToolsCollection = lo_Popup.Tools
                    If lo_Children.Count = 0 AndAlso TypeOf tool Is PopupMenuTool Then lo_Children = DirectCast(tool, PopupMenuTool).Tools
                    If depth < 8 Then
                        For Each lo_Child As ToolBase In lo_Children
                            lo_Menu.DropDownItems.Add(wf_Item(lo_Child, False, depth + 1))
                        Next
                    End If
                Else
                    AddHandler lo_Menu.Click, Sub(s As Object, e As EventArgs) RaiseEvent ToolClick(Me, New ToolClickEventArgs(tool))
                End If
                lo_Item = lo_Menu
            End If
            lo_Item.Name = tool.Key
            lo_Item.Text = lo_Props.Caption
            Dim lo_Image As Image = TryCast(If(onBar, lo_Props.AppearancesSmall.Appearance.Image, If(lo_Props.AppearancesSmall.AppearanceOnMenu.Image, lo_Props.AppearancesSmall.Appearance.Image)), Image)
            If lo_Image IsNot Nothing Then lo_Item.Image = lo_Image
            ' Of the display styles, only ImageOnlyOnToolbars is applied, and only to items on the
            ' bar. Other values, such as TextOnlyAlways, leave the ToolStrip default, while
            ' Infragistics honours each style. SharedProps.Spring is likewise not applied.
            If onBar AndAlso lo_Image IsNot Nothing AndAlso lo_Props.DisplayStyle = ToolDisplayStyle.ImageOnlyOnToolbars Then lo_Item.DisplayStyle = ToolStripItemDisplayStyle.Image
            lo_Item.Enabled = lo_Props.Enabled
            lo_Item.Visible = lo_Props.Visible
            lo_Props.Items.Add(lo_Item)
            Return lo_Item
        End Function
    End Class

End Namespace
