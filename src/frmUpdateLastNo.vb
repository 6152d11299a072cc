''' <summary>
''' Shows the rows of the LastNo table in a grid and lets the user replace the last number of the
''' selected row. Loading fills the grid from a query and then styles its columns by position, so
''' the column order of the SELECT and the indexes in the styling must stay in step. The OK button
''' prompts for a numeric value, writes it inside a transaction, then refills and restyles the grid.
''' Escape asks for confirmation before closing, and errors are shown in a message box rather than
''' raised.
''' </summary>
Public Class frmUpdateLastNo

#Region "Form KeyDown"
    Private Sub frmUpdateLastNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Only a Yes answer closes the form; any other answer leaves it open.
            If e.KeyValue = Keys.Escape Then
                Dim lngAnswer As Long
                lngAnswer = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker")
                If lngAnswer = vbYes Then
                    wp_Close()
                End If
            End If
            If e.Control = True Then
                Select Case e.KeyData
                    Case CType(Keys.O Or Keys.Control, Keys)
                        If Me.btnOk.Enabled And Me.btnOk.Visible Then
                        End If
                End Select

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region

#Region "Form Load"
    ''' <summary>
    ''' The grid is filled before it is styled because the styling indexes columns that only exist
    ''' once the data source is set.
    ''' </summary>
    Private Sub frmUpdateLastNo_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            'Call fill the grid
            Call wp_Fill_LastNoGrid()

            'Add the table Style
            Call wp_AddTableStyle_LastNo()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' This runs after the Try block, so the cursor returns to an arrow even when loading fails
        ' and the error is only shown.
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "Table Style"
    ''' <summary>
    ''' Columns are addressed by index in the order lnoID, lnoLastNumber, lnoDescription from the
    ''' SELECT. If the grid has fewer than three columns, the indexing throws and the error is shown
    ''' in a message box.
    ''' </summary>
    Private Sub wp_AddTableStyle_LastNo()
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.grdLastNo.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)
            With Me.grdLastNo
                ' The ID column is hidden but stays in the grid, so wp_Retieveby_LastNo can still
                ' read the key from it by name.
                .Columns(0).Visible = False

                .Columns(1).HeaderText = "Last Number"
                .Columns(1).ReadOnly = True
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).Width = 180
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(2).HeaderText = "Description"
                .Columns(2).ReadOnly = True
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).Width = 140
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "Fill the Grid"
    ''' <summary>
    ''' The grid is rebound to a fresh query result on every call. If the query fails, the grid
    ''' keeps whatever it showed before.
    ''' </summary>
    Private Sub wp_Fill_LastNoGrid()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lstrSql As String
            lstrSql = "SELECT lnoID,lnoLastNumber, lnoDescription From LastNo "
            Me.grdLastNo.DataSource = clsDataStore.Access.FillStatement(lstrSql)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "Grid Click"
    Private Sub grdLastNo_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdLastNo.CellClick
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region

#Region "Save The Change"

    Private Sub wp_Retieveby_LastNo()
        Dim oTrx As New clsDataStore.Access.Transaction
        Try
            ' An empty grid exits here, before CurrentRow is used.
            If Me.grdLastNo.RowCount = 0 Then
                Exit Sub
            End If
            Dim lngLastNoId As Long
            lngLastNoId = Me.grdLastNo.Item("lnoID", Me.grdLastNo.CurrentRow.Index).Value
            Dim strLastNo As String
            strLastNo = InputBox("Please Enter New Last Number", "QuotationTracker")
            ' A cancelled or empty prompt returns an empty string, which IsNumeric rejects, so
            ' nothing is written.
            If IsNumeric(strLastNo) = True Then
                Dim strSQL As String
                oTrx.BeginTransaction()
                ' CDec parses in the current culture, but the invariant culture writes the value
                ' back with a '.' separator. For example, "1,5" typed under a comma-decimal
                ' culture becomes 1.5 in the SQL.
                strSQL = "UPDATE LastNo " & _
                        "SET lnoLastNumber=" & CDec(strLastNo).ToString(System.Globalization.CultureInfo.InvariantCulture) & " " & _
                        "WHERE lnoID=  " & lngLastNoId
                oTrx.UpdateStatement(strSQL)
                oTrx.CommitTransaction()
                ' The grid is refilled and then restyled in the same order as on load, so the new
                ' number appears with the same headers and widths.
                Call wp_Fill_LastNoGrid()
                Call wp_AddTableStyle_LastNo()
            End If
        Catch ex As Exception
            ' A failure in the update or the commit rolls the transaction back, leaving the row at
            ' its old number.
            oTrx.RollbackTransaction()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region

#Region "Close"

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Call wp_Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Both the Escape confirmation and the Close button close the form through this method.
    ''' </summary>
    Private Sub wp_Close()
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#End Region

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The renderer is assigned after InitializeComponent because TlStrip is created there.
        TlStrip.Renderer = New ClsToolbarRenderer()
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            Call wp_Retieveby_LastNo()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
