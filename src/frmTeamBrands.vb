' Lets the user pick one active brand and writes it into a DataTable supplied by the caller. The
' caller sets pTeamBrand, and pTeamBrandStaticID when editing. On load the combo is filled from
' the Brand table, and when the ID is above zero the matching row's brand is preselected. OK, by
' button or Ctrl+O, validates the choice. It then adds a row when the ID is zero or updates the
' found row otherwise, flags it IsDirty and closes the form.
Option Explicit On
Imports System.Data.OleDb

Public Class frmTeamBrands

    ''' <summary>
    ''' Zero means a new row is added. Any other value is the primary-key value of the pTeamBrand
    ''' row to edit. Load preselects only when the value is above zero.
    ''' </summary>
    Private wl_TeamBrandStaticID As Long
    Public Property pTeamBrandStaticID() As Long
        Get
            Return wl_TeamBrandStaticID
        End Get
        Set(ByVal Value As Long)
            wl_TeamBrandStaticID = Value
        End Set
    End Property

    ''' <summary>
    ''' Returned by reference, so rows added or changed here are in the caller's table after the
    ''' form closes. It needs bndID, bndName and IsDirty columns and a primary key for Rows.Find.
    ''' </summary>
    Private wo_BrandDetail As DataTable
    Public Property pTeamBrand() As DataTable
        Get
            Return wo_BrandDetail
        End Get
        Set(ByVal Value As DataTable)
            wo_BrandDetail = Value
        End Set
    End Property
    Private Sub frmTeamBrands_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim ll_Choice As Long
        Try
            If e.KeyValue = Keys.Escape Then
                ll_Choice = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker")
                If ll_Choice = vbYes Then wp_Close()
            End If
            If e.Control Then
                Select Case e.KeyData
                    Case Keys.Control Or Keys.O
                        ' The shortcut runs OK only while the button is both enabled and visible.
                        If btnOk.Enabled And btnOk.Visible Then wp_Ok()
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 16, "QuotationTracker")
        End Try
    End Sub

    Private Sub frmTeamBrands_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Icon = My.Resources.ST_Bg_Icon

            Me.cboBrands.Text = ""
            wp_FillCboBrand()
            ' The combo must be bound first, because wp_Retrieve selects by value against its data
            ' source.
            If wl_TeamBrandStaticID > 0 Then wp_Retrieve()
            Me.WindowState = FormWindowState.Normal
        Catch ex As Exception
            MsgBox(ex.Message, 16, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' A Nothing SelectedValue means no brand was chosen. The combo then gets an error mark and
    ''' focus and the result is False. Otherwise the mark is cleared and the result is True.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Try
            If IsNothing(cboBrands.SelectedValue) Then
                wf_Isvalid = False
                errProvider.SetError(cboBrands, "Please select a Brand")
                cboBrands.Focus()
                wf_Isvalid = False
            Else
                errProvider.SetError(cboBrands, "")
                wf_Isvalid = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 16, "QuotationTracker")
            GoTo Exit_Function
        End Try
        Exit Function
Exit_Function:
        Me.Cursor = Cursors.Arrow
        Exit Function
    End Function
    Private Sub wp_Add()
        Me.Cursor = Cursors.WaitCursor
        Dim lo_NewRow As DataRow
        ' The new row has the table's schema but stays detached until Rows.Add. If Add throws, for
        ' example on a duplicate key, the row is not added and the form stays open.
        lo_NewRow = wo_BrandDetail.NewRow
        Try
            lo_NewRow("bndID") = cboBrands.SelectedValue
            lo_NewRow("bndName") = cboBrands.Text
            ' Flags the row for the caller as added or changed.
            lo_NewRow("IsDirty") = True
            wo_BrandDetail.Rows.Add(lo_NewRow)
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, 16, "QuotationTracker")
            GoTo Exit_Procedure
        Finally
            lo_NewRow = Nothing
        End Try
Exit_Procedure:
        Me.Cursor = Cursors.Arrow
        Exit Sub
    End Sub
    Private Sub wp_Edit()
        Dim lo_Row As DataRow
        Dim ll_Index As Long
        Try
            ' If no row has this key, Find returns Nothing and IndexOf gives -1. The Rows(-1)
            ' access then throws, the Catch shows the message, and the form stays open.
            lo_Row = wo_BrandDetail.Rows.Find(wl_TeamBrandStaticID)
            ll_Index = wo_BrandDetail.Rows.IndexOf(lo_Row)
            With wo_BrandDetail
                .Rows(ll_Index)("bndID") = cboBrands.SelectedValue
                .Rows(ll_Index)("bndName") = cboBrands.Text
                .Rows(ll_Index)("IsDirty") = True
            End With
            lo_Row = Nothing
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, 16, "QuotationTracker")
        Finally
            ll_Index = 0
        End Try
    End Sub

    Private Sub wp_FillCboBrand()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Lists only active brands, sorted by name. The True flag is turned into its SQL form
            ' by ClsValueParser.BooleanValue.
            Dim ls_Sql As String = "Select bndID,bndName From Brand WHERE bndIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY bndName"
            Me.cboBrands.DataSource = clsDataStore.Access.FillStatement(ls_Sql)
            Me.cboBrands.DisplayMember = "bndName"
            Me.cboBrands.ValueMember = "bndID"
            ' Binding selects the first item automatically, so this clears it. Validation then
            ' fails until the user picks a brand.
            If cboBrands.Items.Count > 0 Then Me.cboBrands.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, 16, "QuotationTracker")
            GoTo Exit_Procedure
        End Try
Exit_Procedure:
        Me.Cursor = Cursors.Arrow
        Exit Sub
    End Sub
    Private Sub wp_Retrieve()
        Me.Cursor = Cursors.WaitCursor
        Dim lo_dr As DataRow
        Try
            lo_dr = wo_BrandDetail.Rows.Find(wl_TeamBrandStaticID)

            ' A null brand leaves the combo without a selection.
            If lo_dr.IsNull("bndID") = True Then
                Me.cboBrands.SelectedValue = -1
            Else
                wp_SetCboBrand(CLng(lo_dr("bndID")))
            End If
            lo_dr = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, 16, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub wp_SetCboBrand(ByVal BrandID As Long)
        Me.Cursor = Cursors.WaitCursor
        Try

            ' Zero is treated as no brand.
            If BrandID = 0 Then
                Me.cboBrands.SelectedValue = -1
            Else
                Me.cboBrands.SelectedValue = BrandID
                ' A brand missing from the active list, such as an inactive one, cannot be
                ' selected. Its name is looked up and a row is appended to the combo's bound
                ' table, then selected. For example, inactive brand 12 gains a row (12, its name)
                ' and shows as chosen.
                If cboBrands.SelectedIndex = -1 Then
                    Dim dt As DataTable
                    Dim dr As DataRow
                    dt = cboBrands.DataSource
                    dr = dt.NewRow
                    Dim ls_Sql As String = "SELECT bndName FROM Brand WHERE bndID=" & BrandID
                    Dim ls_BrandName As String
                    ls_BrandName = clsDataStore.Access.GetSingleValue(ls_Sql)
                    dr("bndID") = BrandID
                    dr("bndName") = ls_BrandName
                    dt.Rows.Add(dr)
                    cboBrands.SelectedValue = BrandID
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 16, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Close()
        Catch ex As Exception
            MsgBox(ex.Message, 16, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub wp_Close()
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, 16, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Ok()
        Catch ex As Exception
            MsgBox(ex.Message, 16, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub wp_Ok()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Invalid input returns without changing the table and leaves the form open.
            If wf_Isvalid() = False Then GoTo Exit_Function
            ' Zero adds a new row; any other ID edits the existing row.
            If wl_TeamBrandStaticID = 0 Then
                wp_Add()
            Else
                wp_Edit()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 16, "QuotationTracker")
            GoTo Exit_Function
        End Try

Exit_Function:
        Me.Cursor = Cursors.Arrow
        Exit Sub
    End Sub

    Public Sub New()
        InitializeComponent()
        ' Runs after InitializeComponent so that the toolbar control already exists when its
        ' renderer is set.
        Me.TlStrip.Renderer = New ClsToolbarRenderer()
    End Sub
End Class
