' Declares a dashboard form's controls and releases its component container when the form is
' disposed. The controls are labels grouped inside Infragistics group boxes, plus a title panel,
' picture boxes and an exit button. Because the fields are Friend WithEvents, any part of this
' partial class can attach handlers to them with Handles clauses. Three private string fields and
' one Boolean flag hold form state.
Imports Infragistics.Win.UltraWinGrid

Partial Public Class frmDash_Org_Bas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container for components that need disposal; Dispose releases it only when it has been
    ''' created.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to this label, and the bindings move to a new control
    ''' if the field is reassigned.
    ''' </summary>
    Friend WithEvents lblUnassignLeads As System.Windows.Forms.Label
    Friend WithEvents lblFollowUps As System.Windows.Forms.Label
    Friend WithEvents lblPendingLeads As System.Windows.Forms.Label
    Friend WithEvents lblContactLeads As System.Windows.Forms.Label
    ''' <summary>
    ''' Infragistics group boxes hold related labels together as one visual block on the dashboard.
    ''' </summary>
    Friend WithEvents ugbSub7 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblContacted As System.Windows.Forms.Label
    Friend WithEvents lblPending As System.Windows.Forms.Label
    Friend WithEvents ugbSub6 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ugbMain4 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblRevenue As System.Windows.Forms.Label
    Friend WithEvents lblConversions As System.Windows.Forms.Label
    Friend WithEvents ugbMain2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents pnlOrgTitle As System.Windows.Forms.Panel
    Friend WithEvents pbOrgDashboard As System.Windows.Forms.PictureBox
    Friend WithEvents btnDashExit As System.Windows.Forms.Button
    Friend WithEvents lblCurrMonth As System.Windows.Forms.Label
    Friend WithEvents lbltitle As System.Windows.Forms.Label
    Friend WithEvents lblPchartLead As System.Windows.Forms.Label
    Friend WithEvents ugbSub1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblNewAmount As System.Windows.Forms.Label
    Friend WithEvents lblNewLeads As System.Windows.Forms.Label
    Friend WithEvents lblNew As System.Windows.Forms.Label
    Friend WithEvents lblUnassigned As System.Windows.Forms.Label
    Friend WithEvents ugbSub2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblOpenAmount As System.Windows.Forms.Label
    Friend WithEvents lblOpen As System.Windows.Forms.Label
    Friend WithEvents lblOpenLeads As System.Windows.Forms.Label
    Friend WithEvents ugbMain1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ugbSub3 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblWonLeads As System.Windows.Forms.Label
    Friend WithEvents lblWon As System.Windows.Forms.Label
    Friend WithEvents lblWonAmount As System.Windows.Forms.Label
    Friend WithEvents ugbSub4 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblLostAmount As System.Windows.Forms.Label
    Friend WithEvents lblLostLeads As System.Windows.Forms.Label
    Friend WithEvents lblLost As System.Windows.Forms.Label
    Friend WithEvents ugbSub5 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents picRefresh As System.Windows.Forms.PictureBox
    Friend WithEvents ugbClosure As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblpcClosure As System.Windows.Forms.Label
    Friend WithEvents lblclosure As System.Windows.Forms.Label
    Friend WithEvents ugbSub8 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblCancelLeads As System.Windows.Forms.Label
    Friend WithEvents lblCancel As System.Windows.Forms.Label
    Friend WithEvents lblCancelAmount As System.Windows.Forms.Label

    ' ws_PieChart are labels to display pie charts
    Private wb_CanExportToExcel As Boolean
    ''' <summary>
    ''' Both strings declared here start as Nothing, just as the Boolean above starts as False,
    ''' until code assigns them.
    ''' </summary>
    Private ws_PieChartTitle_Lead, ws_PieChartTitle_FollowUp As String
    Private ws_PieChartTitle_Closure As String

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is disposed even if releasing the components
        ' throws.
        Try
            ' When disposing is False the call comes from the finalizer, where other managed
            ' objects must not be touched, so the container is released only on an explicit
            ' Dispose.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call releases the form's own resources and must run last, after the
            ' components it owns are gone.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
