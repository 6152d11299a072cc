' Holds the state for a Windows form: menu items for quick date range choices, and fields for the
' current enquiry, employee and team IDs, add, modify and delete flags, attachment switches, and
' contact and title details for a report heading. Only fields are declared here, so each value
' keeps its language default until other code in the partial class assigns it.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Imports System.Security.Cryptography
Imports Microsoft.Office.Interop
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEnquiryHistory
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The tsmiQ items and the tsmiPre, tsmiCur, tsmiNext and tsmiFinan items form two parallel
    ''' sets of date range choices, split into previous, current, next, financial year, all and
    ''' custom ranges.
    ''' </summary>
    Friend WithEvents tsmiQNextWeek As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQNextMonth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQNextYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQFinancialYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQFinancialYearPrevious As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQFinancialYearCurrent As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQFinancialYearNext As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQAll As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' WithEvents on these fields lets Handles clauses bind their Click events.
    ''' </summary>
    Friend WithEvents Cmsquickdates As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiPrevious As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPreWeek As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPreMonth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPreYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCurrent As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCurToday As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCurWeek As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCurMonth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCurYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiNext As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiNextWeek As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiNextMonth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiNextYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFinancialYear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFinanPrevious As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFinanCurrent As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFinanNext As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCustom As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Class-level Dim fields are Private, and these Long IDs start at 0 until assigned.
    ''' </summary>
    Dim wl_enqID As Long
    Dim wl_EmpId As Long
    Dim wl_TeamID As Long

    ''' <summary>
    ''' The add, modify and delete flags start as False, so each action stays off until it is
    ''' enabled.
    ''' </summary>
    Dim bw_Add As Boolean
    Dim bw_Modify As Boolean
    Dim bw_Delete As Boolean
    Dim wb_FTP_Unable As Boolean

    'Current Enquiry Status ID
    Dim wl_QhID As Long
    ''' <summary>
    ''' Stays Nothing until a value is assigned.
    ''' </summary>
    Private ls_callingfrm As String

    'Checking whether HO has enabled attachment
    Dim wb_EnableAttachment As Boolean
    ' Followup Link
    Dim wb_EnableAttachment_S As Boolean

    'Contact details for the report title
    Dim ws_rtName As String
    ''' <summary>
    ''' The title strings start as Nothing, so code that builds a heading from them must handle
    ''' unassigned values.
    ''' </summary>
    Dim ws_rtAddress As String
    Dim ws_rtContact As String
    Dim ws_rtTaxNo As String
    Dim wl_Title_empID As Long
    Dim ws_Title_empName As String
    Dim wb_Title_Employee_ShowNoTeam As Boolean
    Dim wl_Title_TeamID As Long
    Dim ws_Title_TeamName As String
    ''' <summary>
    ''' This DataTable reference is Nothing until it is assigned, so it must be created before rows
    ''' are read from it.
    ''' </summary>
    Dim wodt_ReportTitle_Team As DataTable
    Dim wo_cpAttachment As clsControlPanel.Attachment
    Dim wo_cpAttachmentS As clsControlPanel.AttachmentS
End Class
