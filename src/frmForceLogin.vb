''' <summary>
''' Lists employees whose session ID in the Employee table is non-empty and clears that ID for each
''' employee the user ticks. On load the form checks rights, builds the in-memory table schema,
''' binds it to the grid, styles the grid columns by position and then fills the table from the
''' database. Save (toolbar button or Ctrl+L) walks the table's rows, issues one UPDATE per ticked
''' row, empties the table and queries again. The form's DataTable is the shared state: wp_Fill
''' loads it, the grid edits its Islogout column, and wp_Edit reads it.
''' </summary>
Public Class frmForceLogin
    Implements IMaster
    ''' <summary>
    ''' Replaced by wp_datatable, so the schema must be built before wp_Fill or wp_Edit run.
    ''' </summary>
    Private odt_ForceLogin As DataTable = New DataTable
    Private bw_Add As Boolean
    Private bw_Modify As Boolean
    Private bw_Delete As Boolean

    ''' <summary>
    ''' Holds the FLStaticID of the row last clicked in the grid.
    ''' </summary>
    Private wl_staticID As Long

    Public Sub New()
        InitializeComponent()
        tsforcelogin.Renderer = New ClsToolbarRenderer()
    End Sub

    Public Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

    End Function

    Public Sub wp_Add() Implements IMaster.wp_Add

    End Sub

    Public Sub wp_Clear() Implements IMaster.wp_Clear

    End Sub

    Public Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub

    Public Sub wp_Edit() Implements IMaster.wp_Edit

        Try
            Dim ls_SQL As String
            For Each odr As DataRow In odt_ForceLogin.Rows
                ' A row counts only when its checkbox value is True; the column defaults to False.
                If odr.Item("Islogout") = True Then
                    ' CLng turns empId into a number before it is joined into the SQL text.
                    ' Setting the session ID to '' makes the employee fail the wp_Fill filter, so
                    ' they drop off the list.
                    ls_SQL = "UPDATE Employee Set UsrSessionID = '' Where empId = " & CLng(odr.Item("empId"))
                    clsDataStore.Access.UpdateStatement(ls_SQL)
                End If
            Next
            ' Clear keeps the columns but removes old rows, so the refill does not stack new rows
            ' on top of the old ones. For example, with 3 listed and 1 ticked, the grid shows 2
            ' rows after the refill.
            odt_ForceLogin.Clear()
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    Public Sub wp_Fill() Implements IMaster.wp_Fill
        Try

            ' An empty UsrSessionID means the employee is not logged in, so only logged-in
            ' employees are returned.
            Dim ls_SQL As String = "SELECT empId,empName From Employee Where UsrSessionID<>''"
            clsDataStore.Access.FillStatement(ls_SQL, odt_ForceLogin)
            grdforcelogin.DataSource = odt_ForceLogin

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    Public Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub

    Private Sub frmForceLogin_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        Me.Cursor = Cursors.WaitCursor
        Try


            ' The title is set again on every client-size change, not only once at load.
            gp_SetFormTitle(Me, "Force Logout")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub frmForceLogin_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub frmForceLogin_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Escape closes the form only after the user confirms with Yes.
            If e.KeyValue = Keys.Escape Then
                Dim ll_ret As Long
                ll_ret = MsgBox("Do you wish to close the window ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "QuotationTracker")
                If ll_ret = vbYes Then
                    wp_Close()
                End If
            End If
            If e.Control Then
                Select Case e.KeyData

                    Case Keys.Control Or Keys.L
                        ' Ctrl+L follows the same rule as the button: nothing is saved when the
                        ' rights check disabled Save or the button is hidden.
                        If tsbSave.Enabled And tsbSave.Visible Then wp_Edit()
                End Select
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub


    Private Sub frmForceLogin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Icon = My.Resources.ST_Bg_Icon
            ' Order matters here. wp_datatable binds the table, which creates the grid columns
            ' that wp_addtablestyle then addresses by index. After that, wp_Fill loads the data.
            wp_CheckRightsOnLoad()
            wp_datatable()
            wp_addtablestyle()
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

#Region "methods"


    Private Sub wp_CheckRightsOnLoad()
        Try
            ' A profile ID of -1 skips the rights lookup, so Save keeps whatever state the
            ' designer gave it.
            If gl_ProfileID = -1 Then Exit Sub
            ' 63 is passed as the module number. Only the add flag then decides whether Save is
            ' enabled.
            wf_CheckModuleRights(63, bw_Add, bw_Modify, bw_Delete)
            tsbSave.Enabled = bw_Add
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSave.Click
        Try
            wp_Edit()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub tsbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClose.Click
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

    Private Sub wp_datatable()
        Try
            odt_ForceLogin = New DataTable
            With odt_ForceLogin
                ' FLStaticID is a local auto-increment key starting at 1. It is the primary key,
                ' which lets the click handler look a row up with Rows.Find.
                .Columns.Add.ColumnName = "FLStaticID"
                .Columns.Item("FLStaticID").DataType = GetType(Long)
                .PrimaryKey = New DataColumn() {.Columns.Item("FLStaticID")}
                .Columns.Item("FLStaticID").AutoIncrement = True
                .Columns.Item("FLStaticID").AutoIncrementSeed = 1

                .Columns.Add.ColumnName = "empId"
                .Columns.Item("empId").DataType = GetType(Long)
                .Columns.Item("empId").DefaultValue = 0


                .Columns.Add.ColumnName = "empName"
                .Columns.Item("empName").DataType = GetType(String)
                .Columns.Item("empName").DefaultValue = ""


                .Columns.Add.ColumnName = "Islogout"
                .Columns.Item("Islogout").DataType = GetType(Boolean)
                .Columns.Item("Islogout").DefaultValue = False
            End With
            ' Binding here, before any data is loaded, generates the four grid columns in schema
            ' order.
            wp_fillloginUser()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_fillloginUser()
        Try
            ' Any exception here is ignored without a message.
            grdforcelogin.DataSource = odt_ForceLogin
        Catch ex As Exception

        End Try
    End Sub

    Private Sub wp_addtablestyle()
        Try
            grdforcelogin.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)
            With grdforcelogin
                ' Columns are addressed by position: 0 is FLStaticID and 1 is empId, both hidden.
                ' Column 2 is the read-only name, and column 3 is the editable Islogout checkbox.
                .Columns(0).Visible = False
                .Columns(1).Visible = False


                .Columns(2).HeaderText = "User Name"
                .Columns(2).Width = 150
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


                .Columns(3).HeaderText = "Log out"
                .Columns(3).Width = 70
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).ReadOnly = False
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub


    Private Sub grdforcelogin_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdforcelogin.CellContentClick
        Try
            If grdforcelogin.Rows.Count > 0 Then
                ' Moving focus off the grid ends the cell edit, so the ticked value reaches the
                ' bound DataRow before Save reads it.
                Button1.Focus()
                ' The key is read from the grid's current row and then used to find the matching
                ' DataRow by primary key.
                wl_staticID = grdforcelogin.Item("FLStaticID", grdforcelogin.CurrentRow.Index).Value
                Dim odr As DataRow = odt_ForceLogin.Rows.Find(wl_staticID)
                Dim idx As Long = odt_ForceLogin.Rows.IndexOf(odr)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub ugbDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

#End Region
End Class
