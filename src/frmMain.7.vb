Option Strict Off
Option Explicit On

Imports System.Data.SqlClient

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shown is raised only once, the first time the form is displayed.
    ''' </summary>
    Private Sub frmMain_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
    End Sub

End Class
