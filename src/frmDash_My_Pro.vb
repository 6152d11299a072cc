' Designer-side partial of a Windows Forms form that also implements ITransaction, declaring the
' controls it lays out. These include an Infragistics tab control with tab pages, group boxes that
' each pair a caption label with count and amount labels, two context menus of tool strip items,
' and picture boxes and an exit button. Dispose tears down the designer's component container
' before the base form, and a small region keeps an export flag and three pie chart title strings
' for the form's other code.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDash_My_Pro
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is only disposed on an explicit Dispose call; when disposing is False,
            ' other managed objects must not be touched, and components stays Nothing if the
            ' designer never created it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form still releases its handle and child controls even
            ' if disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers elsewhere in the class bind to these controls through Handles
    ''' clauses, and the binding follows whatever control instance is later assigned to the field.
    ''' </summary>
    Friend WithEvents lbltitle As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblPchartProducts As System.Windows.Forms.Label
    Friend WithEvents ttDash_My As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Each of these group boxes is declared next to labels for a caption, a lead count and an
    ''' amount, one set each for won, lost and cancelled.
    ''' </summary>
    Friend WithEvents ugbSub3 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblWonLeads As System.Windows.Forms.Label
    Friend WithEvents lblWonAmount As System.Windows.Forms.Label
    Friend WithEvents lblWon As System.Windows.Forms.Label
    Friend WithEvents ugbSub4 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblLostLeads As System.Windows.Forms.Label
    Friend WithEvents lblLostAmount As System.Windows.Forms.Label
    Friend WithEvents lblLost As System.Windows.Forms.Label
    Friend WithEvents lblCurrMonth As System.Windows.Forms.Label
    Friend WithEvents lblQuotationType As System.Windows.Forms.Label
    Friend WithEvents btnDashExit As System.Windows.Forms.Button
    Friend WithEvents picMyDash As System.Windows.Forms.PictureBox
    Friend WithEvents lblQuotCount As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblQuotation As System.Windows.Forms.Label
    Friend WithEvents picRefresh As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Its follow-up, zoom, lost, cancel, won and closure items are declared as separate fields so
    ''' each click can be handled on its own.
    ''' </summary>
    Friend WithEvents cmsFollowUp As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiFollowUp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFupZoom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLost As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCancel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiWon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents tsmiLeadZoom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiClosure As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents utcTeamDashboard As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents ugbSub7 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents cmsEnquiry As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiRegion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLeadType As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSource As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPriority As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiStage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblTitleTab As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lblQuotAmount As System.Windows.Forms.Label
    Friend WithEvents ugbSub8 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblCancelLeads As System.Windows.Forms.Label
    Friend WithEvents lblCancel As System.Windows.Forms.Label
    Friend WithEvents lblCancelAmount As System.Windows.Forms.Label
    Friend WithEvents lblpcClosure As System.Windows.Forms.Label

#Region "Global declarations for Dash_Plain"

    ''' <summary>
    ''' Defaults to False until some other code of the form assigns it.
    ''' </summary>
    Dim wb_CanExportToExcel As Boolean
    ''' <summary>
    ''' Pie chart title strings
    ''' </summary>
    Dim ws_PieChartTitle_Lead As String
    ''' <summary>
    ''' Like the lead title, these are Nothing until assigned, so code reading them before then must
    ''' allow for that.
    ''' </summary>
    Dim ws_PieChartTitle_FollowUp As String
    Dim ws_PieChartTitle_Closure As String
#End Region

End Class
