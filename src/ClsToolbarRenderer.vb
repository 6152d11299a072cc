' Renderer given to the program's tool strips and context menus: the professional look without
' the rounded tool-strip border.
Public Class ClsToolbarRenderer
    Inherits ToolStripProfessionalRenderer

    Public Sub New()
        MyBase.New()
        Me.RoundedEdges = False
    End Sub

    Protected Overrides Sub OnRenderToolStripBorder(ByVal e As ToolStripRenderEventArgs)
        If TypeOf e.ToolStrip Is ToolStripDropDown Then MyBase.OnRenderToolStripBorder(e)
    End Sub
End Class
