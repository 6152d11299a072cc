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

    Public Function RpCtl(Of T)(ByVal po_Form As Object, ByVal ps_Name As String) As T
        Return DirectCast(Member(po_Form, ps_Name), T)
    End Function

End Module
