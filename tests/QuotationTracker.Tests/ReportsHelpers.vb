' Helpers for the report-screen tests: the main menu click and the form slot it fills.
Imports Infragistics.Win.UltraWinToolbars

Public Module ReportsHelpers

    ''' <summary>Clicks a main-menu key through frmMain's ToolClick (as the user does) and returns the screen left in the slot.</summary>
    Public Function OpenByMenu(ByVal ps_Key As String, ByVal ps_Slot As String) As Form
        Session.Login()
        Dim lo_Menu = DirectCast(Member(BasCommon.ow_Main, "utmMenu"), UltraToolbarsManager)
        Ui.Run(Sub() Invoke(BasCommon.ow_Main, "utmMenu_ToolClick", lo_Menu, New ToolClickEventArgs(lo_Menu.Tools(ps_Key))), DialogResult.OK)
        Return DirectCast(GetType(ObjectForm).GetField(ps_Slot).GetValue(Nothing), Form)
    End Function

    ''' <summary>Removes C:\Temp as Mono takes it (C:/Temp below the working folder), as on a fresh machine, so an export
    ''' has to make its folder.</summary>
    Public Sub NoTempFolder()
        If IO.Directory.Exists("C:/Temp") Then IO.Directory.Delete("C:/Temp", True)
    End Sub

    ''' <summary>The file named by an export's "Data exported to Excel ! Filename: " message (caption|text), with "/" for "\"
    ''' (Mono's File.Exists takes no "\").</summary>
    Public Function ExportedFile(ByVal po_Messages As List(Of String), ByVal ps_Caption As String) As String
        Return po_Messages.First(Function(m) m.StartsWith(ps_Caption & "|Data exported to Excel ! Filename: ")).Split({"Filename: "}, StringSplitOptions.None)(1).Replace("\"c, "/"c)
    End Function

    Public Function RpCtl(Of T)(ByVal po_Form As Object, ByVal ps_Name As String) As T
        Return DirectCast(Member(po_Form, ps_Name), T)
    End Function

End Module
