' Shows a Crystal Reports document in the crvReport viewer on this form. Before the form loads,
' the caller sets ReportName, Title, SelectionFormula and the pRt header values. Load then sets
' the caption and icon and calls ViewReport. ViewReport loads the .rpt file from a folder chosen
' by the lg_LicenseType and lg_Edition settings, applies database logon details to every table,
' fills header formula fields for a fixed set of quote reports, and binds the document to the
' viewer. The document is kept in wo_Report so FormClosed can unbind, close and dispose it, and
' pressing Escape asks before closing.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class frmReport
    Implements IMaster

    Public wl_ID As Long
    Private ls_ReportName As String
    Private ws_rtName As String
    Private ws_rtAddress As String
    Private ws_rtContact As String
    Private ws_rtTaxNo As String
    Private sl_SelectionFormula As String
    Private sl_Title As String
    ''' <summary>
    ''' Points to the ReportDocument that ViewReport binds to the viewer; it stays referenced until
    ''' FormClosed releases it.
    ''' </summary>
    Private wo_Report As ReportDocument

    ''' <summary>
    ''' Holds only a file name: ViewReport appends it to an "\RPT\" folder and also matches it
    ''' against a fixed list of quote report names.
    ''' </summary>
    Public Property ReportName() As String
        Get
            Return ls_ReportName
        End Get
        Set(ByVal value As String)
            ls_ReportName = value
        End Set
    End Property

    ''' <summary>
    ''' Crystal record selection formula; when empty, ViewReport leaves the report's own selection
    ''' unchanged.
    ''' </summary>
    Public Property SelectionFormula() As String
        Get
            Return sl_SelectionFormula
        End Get
        Set(ByVal value As String)
            sl_SelectionFormula = value
        End Set
    End Property

    Public Property Title() As String
        Get
            Return sl_Title
        End Get
        Set(ByVal value As String)
            sl_Title = value
        End Set
    End Property

    ''' <summary>
    ''' This and the next three properties supply header text that ViewReport writes into formula
    ''' fields, but only for the quote reports it lists by name.
    ''' </summary>
    Public Property pRtName() As String
        Get
            Return ws_rtName
        End Get
        Set(ByVal Value As String)
            ws_rtName = Value
        End Set
    End Property

    Public Property pRtAddress() As String
        Get
            Return ws_rtAddress
        End Get
        Set(ByVal Value As String)
            ws_rtAddress = Value
        End Set
    End Property

    Public Property pRtContact() As String
        Get
            Return ws_rtContact
        End Get
        Set(ByVal Value As String)
            ws_rtContact = Value
        End Set
    End Property

    Public Property pRtTaxNo() As String
        Get
            Return ws_rtTaxNo
        End Get
        Set(ByVal Value As String)
            ws_rtTaxNo = Value
        End Set
    End Property
    Private Function wf_isvalid() As Boolean Implements IMaster.wf_Isvalid

    End Function

    Private Sub wp_add() Implements IMaster.wp_Add

    End Sub

    Private Sub wp_clear() Implements IMaster.wp_Clear

    End Sub

    Private Sub wp_delete() Implements IMaster.wp_Delete

    End Sub

    Private Sub wp_edit() Implements IMaster.wp_Edit

    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill

    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub

    Private Sub frmReport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim stMessage As Long
        Try
            ' Closing happens only when Escape is pressed and the user answers Yes; any other key
            ' or answer leaves the form open.
            If e.KeyValue = Windows.Forms.Keys.Escape Then
                stMessage = MsgBox("Do you wish to close the window ?", vbQuestion + vbYesNo, "QuotationTracker")
                If stMessage = vbYes Then
                    wp_Close()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbApplicationModal + vbCritical, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_Close()
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, vbApplicationModal + vbCritical, "QuotationTracker")
        End Try
    End Sub

    Private Sub frmReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The cursor is reset after the Try block, so it returns to the arrow even when an error
        ' is shown.
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Text = Title
            Me.Icon = My.Resources.QT_logo
            ViewReport(SelectionFormula)
        Catch ex As Exception
            MsgBox(ex.Message, vbApplicationModal + vbCritical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Builds and shows the report; any failure is reported with the attempted file path and leaves
    ''' the viewer unchanged.
    ''' </summary>
    Private Sub ViewReport(Optional ByVal sSelectionFormula As String = "", Optional ByVal param As String = "")
        Me.Cursor = Cursors.WaitCursor
        Dim loReport As New ReportDocument()
        Dim loConInfo As New TableLogOnInfo()
        Dim loPv As New ParameterDiscreteValue
        Dim loRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim s() As String, t() As String
        Dim ls_path As String = ""
        Dim i As Integer, j As Integer
        Try
            wo_Report = loReport
            If j = 1 Then
                If InStr(loReport.DataDefinition.ParameterFields(0).ParameterFieldName, ".", CompareMethod.Text) > 0 Then
                    j = 0
                End If
            End If
            If j > 0 And Trim(param) <> "" Then
                s = param.Split("&")
                For i = 0 To UBound(s)
                    If InStr(s(i), "=", CompareMethod.Binary) > 0 Then
                        t = s(i).Split("=")
                        Dim loPvs As ParameterValues
                        loPv.Value = t(1)
                        loPvs = loReport.DataDefinition.ParameterFields.Item(t(0)).CurrentValues
                        loPvs.Add(loPv)
                        loReport.DataDefinition.ParameterFields(t(0)).ApplyCurrentValues(loPvs)
                    End If
                Next
            End If
            ' This branch takes the server, database, user and password from the INI and loads
            ' reports from the application folder; the other branch treats the INI database path
            ' as an Access file.
            If lg_LicenseType = 3 Or lg_Edition = 5 Or lg_Edition = 7 Then
                loConInfo.ConnectionInfo.ServerName = wf_ReadINI_SQLServer()
                loConInfo.ConnectionInfo.DatabaseName = wf_ReadINI_SQLDBName()
                loConInfo.ConnectionInfo.UserID = wf_ReadINI_SQLUserID()
                loConInfo.ConnectionInfo.Password = wf_ReadINI_SQLPassword()
                ls_path = sl_ApplicationPath & "\RPT\" & ReportName
                loReport.Load(ls_path)
            Else
                loConInfo.ConnectionInfo.Password = "DB_PASSWORD_PLACEHOLDER"
                loConInfo.ConnectionInfo.ServerName = wf_ReadINI_DBPath()
                loConInfo.ConnectionInfo.DatabaseName = wf_ReadINI_DBPath()
                ls_path = wf_ReadINI_DBPath()
                ls_path = LCase(ls_path)
                ls_path = ls_path.Replace("\db\quotationtracker.mdb", "")
                ls_path = ls_path & "\RPT\" & ReportName
                loReport.Load(ls_path)
            End If
            ' Logon details are applied table by table after Load, since each table in a loaded
            ' report has its own connection settings.
            For i = 0 To loReport.Database.Tables.Count - 1
                loReport.Database.Tables(i).ApplyLogOnInfo(loConInfo)
            Next

            Select Case ReportName
                Case "QT_Pro_Quote_SQL.rpt", "QT_Pro_Quote_Access.rpt", "QT_Pre_Quote_SQL.rpt", "QT_Ent_Quote_SQL.rpt", "QT_Std_Quote_SQL.rpt", "QT_Std_Quote_Access.rpt"
                    ' Each value becomes a Crystal string literal in single quotes, with embedded
                    ' quotes doubled, so "Joe's" becomes 'Joe''s' and the formula still parses.
                    loReport.DataDefinition.FormulaFields("ff_rtName").Text = "'" & Replace(pRtName, "'", "''") & "'"
                    loReport.DataDefinition.FormulaFields("ff_rtAddress").Text = "'" & Replace(pRtAddress, "'", "''") & "'"
                    loReport.DataDefinition.FormulaFields("ff_rtContact").Text = "'" & Replace(pRtContact, "'", "''") & "'"
                    loReport.DataDefinition.FormulaFields("ff_rtTaxNumber").Text = "'" & Replace(pRtTaxNo, "'", "''") & "'"
                Case Else
            End Select

            If sSelectionFormula.Length > 0 Then
                loReport.RecordSelectionFormula = sSelectionFormula
            End If

            ' Clearing the source first makes the viewer drop any previously bound document before
            ' the new one is attached.
            Me.crvReport.ReportSource = Nothing
            Me.crvReport.ReportSource = loReport
            crvReport.Show()

            loConInfo = Nothing

        Catch ex As Exception
            ' The path is added to the message so a missing or misnamed report file can be
            ' identified.
            MsgBox(ex.Message & vbCrLf & ls_path, vbApplicationModal + vbCritical, "QuotationTracker")
        End Try
        loRpt.Dispose()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub frmReport_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Unbinds the viewer before closing and disposing the document, so the viewer never holds
        ' a disposed report.
        If wo_Report IsNot Nothing Then
            Me.crvReport.ReportSource = Nothing
            wo_Report.Close()
            wo_Report.Dispose()
            wo_Report = Nothing
        End If
    End Sub

End Class
