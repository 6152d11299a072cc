''' <summary>
''' Shows a chart in its own window, using a data table, a title and an export permission that the
''' caller sets through properties before showing the form. Load copies these into the title label,
''' the export button and the ucMIS chart. Escape (after a Yes confirmation) or the close button
''' closes the window. Ctrl+E or the toolbar button saves the chart as a PNG, then opens the saved
''' file with the program the shell associates with it. When a chart gets data it cannot draw, it
''' shows a centered gray message instead.
''' </summary>
Public Class frmMISZoom
    Implements IMaster

#Region "Global Declaration"

    Private ws_Tag As String
    ''' <summary>
    ''' Starts as an empty table, so the chart always has a data source to bind to, even if the
    ''' caller never sets pDataTable.
    ''' </summary>
    Private lodt_MIS As New DataTable
    Private ws_Title As String
    ''' <summary>
    ''' Defaults to False, so export stays disabled unless the caller turns it on.
    ''' </summary>
    Private wb_CanExportToPng As Boolean

#End Region

#Region "Properties"

    Public Property LoadByTag As String
        Get
            Return ws_Tag
        End Get
        Set(ByVal value As String)
            ws_Tag = value
        End Set
    End Property

    ''' <summary>
    ''' Load binds this table to the chart only once, so it must be set before the form loads;
    ''' setting it later does not rebind the chart.
    ''' </summary>
    Public Property pDataTable As DataTable
        Get
            Return lodt_MIS
        End Get
        Set(ByVal value As DataTable)
            lodt_MIS = value
        End Set
    End Property

    ''' <summary>
    ''' Read once in Load into lblTitle, so it must be set before the form is shown.
    ''' </summary>
    Public Property pTitle As String
        Get
            Return ws_Title
        End Get
        Set(ByVal value As String)
            ws_Title = value
        End Set
    End Property

    Public Property pCanExportToPng As Boolean
        Get
            Return wb_CanExportToPng
        End Get
        Set(ByVal value As Boolean)
            wb_CanExportToPng = value
        End Set
    End Property

#End Region

#Region "Procedure"

    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add

    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit

    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill

    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub

#End Region

#Region "Event"


#End Region

#Region "Method"

    Private Sub frmMISZoom_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyValue = Keys.Escape Then
                Dim MyMsg As Long
                ' MsgBox returns 6 for Yes, so only a Yes answer closes the window; No leaves it
                ' open.
                MyMsg = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker")
                If MyMsg = 6 Then
                    wp_Close()
                End If
            End If

            'ctrl+E => Export
            If e.Control Then
                ' KeyData includes every modifier that is held down, so only plain Ctrl+E matches;
                ' Ctrl+Shift+E does not start an export.
                Select Case e.KeyData
                    Case Keys.Control Or Keys.E
                        ' Applies the same Enabled and Visible rules as the toolbar button, so the
                        ' shortcut cannot export when the button would not allow it.
                        If tsbExport.Enabled = True And tsbExport.Visible = True Then
                            wp_ExportToPng()
                        End If
                End Select
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub frmMISZoom_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.QT_logo

            ' Runs before binding, so the export button's state comes from pCanExportToPng as it
            ' was set before loading.
            wp_CheckViewRights()
            lblTitle.Text = ws_Title
            ucMIS.DataSource = lodt_MIS

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_CheckViewRights()
        Me.Cursor = Cursors.WaitCursor
        Dim lor_Right As ModuleRights
        Try

            ' The export permission is controlled only by the caller-supplied flag.
            tsbExport.Enabled = pCanExportToPng

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnClose_Click(sender As Object, e As System.EventArgs) Handles btnClose.Click
        Try
            wp_Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_Close()
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub ucMIS_InvalidDataReceived(sender As Object, e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ucMIS.InvalidDataReceived
        Try
            ' Replaces the chart's default message for invalid or missing data with a centered
            ' gray "No Data." label.
            e.Text = "No Data."
            e.LabelStyle.FontColor = Color.DarkGray
            e.LabelStyle.HorizontalAlign = StringAlignment.Center
            e.LabelStyle.VerticalAlign = StringAlignment.Center
            e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
            e.LabelStyle.FontSizeBestFit = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Same styling as the main chart's handler, but with different text for ucLine.
    ''' </summary>
    Private Sub ucLine_InvalidDataReceived(sender As Object, e As Infragistics.UltraChart.Shared.Events.ChartDataInvalidEventArgs) Handles ucLine.InvalidDataReceived
        e.Text = "Data Not Available."
        e.LabelStyle.FontColor = Color.DarkGray
        e.LabelStyle.HorizontalAlign = StringAlignment.Center
        e.LabelStyle.VerticalAlign = StringAlignment.Center
        e.LabelStyle.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
        e.LabelStyle.FontSizeBestFit = False
    End Sub

    Private Sub wp_ExportToPng()
        Try
            sfd_MIS.Filter = "PNG (*.png)|*.png"
            If sfd_MIS.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' Works on a clone, so making pixels transparent changes only the copy and not the
                ' chart's own image; Using disposes the clone after it is saved.
                Using bm As Bitmap = ucMIS.Image.Clone
                ' Every pure white pixel, including the chart background, becomes transparent in
                ' the saved PNG.
                bm.MakeTransparent(Color.White)
                bm.Save(sfd_MIS.FileName, System.Drawing.Imaging.ImageFormat.Png)
                End Using
                MsgBox("MIS Save Sucessfully! FileName : - " & sfd_MIS.FileName, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "QuotationTracker")
                ' Runs only after a successful save, because an exception jumps to the Catch block
                ' and skips both the message and the opening of the file.
                wp_openimage(sfd_MIS.FileName)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub tsbExport_Click(sender As Object, e As System.EventArgs) Handles tsbExport.Click
        Try
            wp_ExportToPng()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_SetBackColor()
        Try
            ' Applies the shared gc_BackColor to both the form and its toolbar, so they match.
            Me.BackColor = gc_BackColor
            tsMIS.BackColor = gc_BackColor
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_openimage(ByVal File As String)
        Try
            Dim proc As New Process
            Dim startifo As New System.Diagnostics.ProcessStartInfo
            startifo.FileName = File
            ' Shell execute is needed to open a data file such as a PNG with its associated
            ' program rather than trying to run it as an executable.
            startifo.UseShellExecute = True
            startifo.WindowStyle = System.Diagnostics.ProcessWindowStyle.Maximized
            proc.StartInfo = startifo
            proc.Start()
            ' Disposing releases only this Process object; the viewer that was started keeps
            ' running.
            proc.Dispose()
            startifo = Nothing
            System.GC.Collect()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region

#Region "Constructor"

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Set after InitializeComponent, because tsMIS does not exist until the designer code
        ' creates it.
        tsMIS.Renderer = New ClsToolbarRenderer()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

#End Region

End Class
