' Designer half of the product form: disposes its component container and holds the form's private
' state, namely two DataTables, a Long ID and three Boolean flags.
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmProduct
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container can be Nothing when the designer adds no components, and disposing is
        ' False on finalizer calls, where managed objects must not be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form is released last, after the container's components.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region "Private Variables"

    Private odt_ProdOffer As DataTable
    Private odt_AttachFile As DataTable
    Private wl_ProdID As Long
    ''' <summary>
    ''' These flags start as False until code sets them.
    ''' </summary>
    Private bw_Add As Boolean
    Private bw_Modify As Boolean
    Private bw_Delete As Boolean
#End Region
End Class
