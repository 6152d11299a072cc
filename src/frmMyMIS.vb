' Partial form class that declares a picture box, a context menu of quick date choices, private
' state fields, and Dispose. Dispose releases the form's component container before calling the
' base Form's Dispose.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMyMIS
   Inherits System.Windows.Forms.Form
   Implements IMaster

   'Form overrides dispose to clean up the component list.
   <System.Diagnostics.DebuggerNonUserCode()> _
   Protected Overrides Sub Dispose(ByVal disposing As Boolean)
      ' The Finally block makes the base Dispose run even if disposing the component container
      ' throws.
      Try
         ' The container is disposed only on an explicit Dispose (disposing is True), not during
         ' finalization. The null check covers a form whose designer created no container.
         If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
         End If
      Finally
         MyBase.Dispose(disposing)
      End Try
   End Sub

   'Required by the Windows Form Designer
   Private components As System.ComponentModel.IContainer

   ''' <summary>
   ''' Declaring these fields WithEvents lets Handles clauses in any part of this partial class bind
   ''' to their events.
   ''' </summary>
   Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
   ''' <summary>
   ''' The tsmiQ menu items declared below hold quick date choices for previous, current and next
   ''' periods, financial years and all.
   ''' </summary>
   Friend WithEvents cmsQuickDateQ As System.Windows.Forms.ContextMenuStrip
   Friend WithEvents tsmiQPrevious As System.Windows.Forms.ToolStripMenuItem
   Friend WithEvents tsmiQPreviousWeek As System.Windows.Forms.ToolStripMenuItem
   Friend WithEvents tsmiQPreviousMonth As System.Windows.Forms.ToolStripMenuItem
   Friend WithEvents tsmiQPreviousYear As System.Windows.Forms.ToolStripMenuItem
   Friend WithEvents tsmiQCurrent As System.Windows.Forms.ToolStripMenuItem
   Friend WithEvents tsmiQCurrentToday As System.Windows.Forms.ToolStripMenuItem
   Friend WithEvents tsmiQCurrentWeek As System.Windows.Forms.ToolStripMenuItem
   Friend WithEvents tsmiQCurrentMonth As System.Windows.Forms.ToolStripMenuItem
   Friend WithEvents tsmiQCurrentYear As System.Windows.Forms.ToolStripMenuItem
   Friend WithEvents tsmiQNext As System.Windows.Forms.ToolStripMenuItem
   Friend WithEvents tsmiQNextWeek As System.Windows.Forms.ToolStripMenuItem
   Friend WithEvents tsmiQNextMonth As System.Windows.Forms.ToolStripMenuItem
   Friend WithEvents tsmiQNextYear As System.Windows.Forms.ToolStripMenuItem
   Friend WithEvents tsmiQFinancialYear As System.Windows.Forms.ToolStripMenuItem
   Friend WithEvents tsmiQFinancialYearPrevious As System.Windows.Forms.ToolStripMenuItem
   Friend WithEvents tsmiQFinancialYearCurrent As System.Windows.Forms.ToolStripMenuItem
   Friend WithEvents tsmiQFinancialYearNext As System.Windows.Forms.ToolStripMenuItem
   Friend WithEvents tsmiQAll As System.Windows.Forms.ToolStripMenuItem

#Region "Global Variables"
   Private ls_callingfrm As String

   Private wb_EnableAttachment As Boolean

   Private wb_EnableAttachmentS As Boolean

#End Region

   ''' <summary>
   ''' These fields are Private, so only code in frmMyMIS's partial declarations can read or set
   ''' them.
   ''' </summary>
   Private wl_Title_empID As Long
   Private ws_Title_empName As String
   Private wb_Title_Employee_ShowNoTeam As Boolean
   Private wl_Title_TeamID As Long
   Private ws_Title_TeamName As String
End Class
