Imports System
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Imports System.Security.Permissions
Imports System.Security.PermissionSet
Imports System.Security
Imports System.Net.Mail
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel

Imports ClsMail
Imports Infragistics
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinDock
Imports Infragistics.Win.UltraWinSchedule

Partial Public Class frmCpNew
    Inherits System.Windows.Forms.Form

End Class
