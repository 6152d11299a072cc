' Holds part of a designer-generated wizard form that implements ITransaction, declaring its
' Windows Forms and Infragistics controls alongside a transaction object and an employee DataTable
' field. The controls are designer fields, while the two fields after the region belong to each
' form instance.
Imports System.Data.SqlClient

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmWizard
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents fields are visible within the assembly, and their events can be bound with
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Button51 As System.Windows.Forms.Button
    Friend WithEvents lblHeadingBusiness As System.Windows.Forms.Label
    Friend WithEvents Button52 As System.Windows.Forms.Button
    Friend WithEvents pbBusiness As System.Windows.Forms.PictureBox
    Friend WithEvents epWizard As System.Windows.Forms.ErrorProvider
    Friend WithEvents tpReportTitle As System.Windows.Forms.TabPage
    Friend WithEvents lblTaxNo As System.Windows.Forms.Label
    Friend WithEvents lblContact As System.Windows.Forms.Label
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtTaxNo As System.Windows.Forms.TextBox
    Friend WithEvents txtContact As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    ''' <summary>
    ''' This group box and the formatted text editor below require the Infragistics Win assemblies
    ''' to be referenced.
    ''' </summary>
    Friend WithEvents ugbReportTitle As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Button53 As System.Windows.Forms.Button
    Friend WithEvents lblReportTitle As System.Windows.Forms.Label
    Friend WithEvents Button54 As System.Windows.Forms.Button
    Friend WithEvents UltraFormattedTextEditor9 As Infragistics.Win.FormattedLinkLabel.UltraFormattedTextEditor
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox

#End Region

    ''' <summary>
    ''' A class-level Dim is Private, and New creates a separate Transaction for each form instance.
    ''' </summary>
    Dim OTrans As New clsDataStore.Access.Transaction

    ''' <summary>
    ''' Declared without New, so this is Nothing until assigned, and reads must allow for that.
    ''' </summary>
    Private odt_Employee As DataTable

End Class
