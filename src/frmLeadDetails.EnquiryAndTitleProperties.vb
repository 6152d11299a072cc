' Exposes the form's enquiry ID publicly and a string value privately, each property simply
' reading or writing its backing field.
Imports System.Windows.Forms
Imports System.Text.RegularExpressions.Regex
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Partial Public Class frmLeadDetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any Long is stored as given, including zero or negative values.
    ''' </summary>
    Public Property pEnquiyID() As Long
        Get
            Return wl_enqID
        End Get
        Set(ByVal value As Long)
            wl_enqID = value
        End Set
    End Property

    ''' <summary>
    ''' Private, so only code inside frmLeadDetails can read or replace this string.
    ''' </summary>
    Private Property pRtName() As String
        Get
            Return ws_rtName
        End Get
        Set(ByVal value As String)
            ws_rtName = value
        End Set
    End Property
End Class
