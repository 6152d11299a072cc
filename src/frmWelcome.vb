' Welcome form that runs the startup sequence before login. Loading sets the edition and starts a
' timer. The first tick turns the timer off, stores the version parts and checks the INI settings
' and database reachability. It then prepares and validates the license and opens the login form.
' Errors at each stage show a message box and do not stop startup.
Imports QuotationTracker.BasCommon
Imports QuotationTracker.modConnection
Imports QuotationTracker.modLogin
Imports System.Data.SqlClient
Imports System.IO
Public Class frmWelcome

   Private Sub frmWelcome_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub
    Private Sub frmWelcome_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try


            lg_Edition = 3
            Me.Icon = My.Resources.QT_logo
            ' The timer defers the startup work until after Load has returned.
            tmrLogin.Enabled = True

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Builds a SQL Server connection string from the INI values and opens it; returns True only if
    ''' the connection is not closed afterwards, passing the result or exception text back through
    ''' statusmsg.
    ''' </summary>
    Private Function wf_CheckConnectivity(Optional ByRef statusmsg As String = "") As Boolean
        Dim lo_Conn As New SqlConnection

        wf_CheckConnectivity = False

        Try
            lo_Conn.ConnectionString = "Persist Security Info = False;User ID = " & wf_ReadINI_SQLUserID() _
                                       & ";password = " & wf_ReadINI_SQLPassword() _
                                       & ";Initial Catalog = " & wf_ReadINI_SQLDBName() _
                                       & ";Data Source = " & wf_ReadINI_SQLServer() _
                                       & ""
            lo_Conn.Open()

            wf_CheckConnectivity = lo_Conn.State <> ConnectionState.Closed


            statusmsg = "Connection Succeeded"
        Catch ex As Exception
            statusmsg = ex.Message
        Finally

            ' Runs whether or not Open succeeded, so the test connection is closed every time.
            lo_Conn.Close()
            lo_Conn.Dispose()
            lo_Conn = Nothing
        End Try

    End Function
    Private Sub wp_checkINI()
        Try
            ' Edition 5 or 7, or license type 3, takes the SQL Server branch; otherwise the local
            ' database file from the INI is checked.
            If lg_Edition = 5 Or lg_Edition = 7 Or lg_LicenseType = 3 Then
                ' A name equal to the literal "<<Not Defined>>" gets the same message as a refused
                ' connection.
                If wf_ReadINI_SQLDBName() <> "<<Not Defined>>" Then
                    If Not Me.wf_CheckConnectivity() Then
                        MsgBox("Database connection failed", vbCritical + vbOKOnly, "QuotationTracker")
                        Return
                    End If
                Else
                    MsgBox("Database connection failed", vbCritical + vbOKOnly, "QuotationTracker")
                    Return
                End If
            Else

                If File.Exists(sl_ApplicationPath) = True Then
                    wf_ReadINI()
                End If

                If Not File.Exists(wf_ReadINI_DBPath()) Then
                    ' The sub returns no status, so the caller carries on either way.
                    Return
                End If


            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical + vbOKOnly, "QuotationTracker")
        End Try
    End Sub
    Private Sub tmrLogin_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrLogin.Tick
        Try

            ' Disabled first so the sequence runs only once.
            tmrLogin.Enabled = False

            ' get version numbers for about box
            Dim appVer As Version = New Version(Application.ProductVersion)
            gs_MajorVer = CStr(appVer.Major)
            gs_MinorVer = CStr(appVer.Minor)
            gs_BuildVer = CStr(appVer.Build)

            wp_checkINI()
            If gf_SetLicenseObject() Then

                ' License type 1 skips validation; the result of IsValid is not used here.
                If lg_LicenseType <> 1 Then
                    og_License.IsValid()

                End If
            End If

            ' Opened even if the INI, connection or license checks failed.
            frmLogin.Show()

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "QuotationTracker")
        End Try
    End Sub

#Region " Windows Form Designer generated code "

    ' This call is required by the Windows Form Designer.
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

End Class
