' Lets the user pick an active team from a combo box and either append it to a caller-supplied
' DataTable or overwrite the row whose key is StaticID. Load checks view rights, fills the combo
' and, for a nonzero StaticID, preselects that row's team. OK, from the button or Ctrl+O, goes to
' add when StaticID is 0 and to edit otherwise. Both paths reject a team already present in a row
' whose IsDeleted is False, and both close the form on success. The caller must set odt_TeamName,
' and StaticID for edits, before the form loads, because Load reads both.
Imports System.Data.SqlClient
Imports System.Security
Imports System.Windows.Forms
Public Class frmAdhocTeam
    Implements ITransaction

#Region " FIELDS "
    ''' <summary>
    ''' Table owned by the caller; this form only adds or changes rows in it, so the caller sees the
    ''' result after the form closes.
    ''' </summary>
    Private odt_Team As DataTable
    ''' <summary>
    ''' Zero means add mode; any other value is the primary key of the row to edit.
    ''' </summary>
    Private wl_AdhocTeamID As Long
#End Region

#Region "ITransaction implementation"

    Property StaticID() As Long
        Get
            Return wl_AdhocTeamID
        End Get
        Set(ByVal Value As Long)
            wl_AdhocTeamID = Value
        End Set
    End Property
    Property odt_TeamName() As DataTable
        Get
            Return odt_Team
        End Get
        Set(ByVal Value As DataTable)
            odt_Team = Value
        End Set
    End Property
  
    ''' <summary>
    ''' Scans every row before adding, so duplicates are refused without touching the table; on a
    ''' duplicate the error icon stays on the combo and the form remains open.
    ''' </summary>
    Sub wp_Add() Implements ITransaction.wp_Add
        Dim odr_TeamID As DataRow
        odr_TeamID = odt_Team.NewRow
        Try
            Dim ol_TeamID As Long
            ol_TeamID = CLng(cboTeam.SelectedValue)

            For Each odr_TeamID In odt_Team.Rows
                If odr_TeamID("IsDeleted") = False And odr_TeamID("tID") = ol_TeamID Then
                    errProvider.SetError(cboTeam, "Team already exists")
                    Exit Sub
                Else : errProvider.SetError(cboTeam, "")
                End If
            Next
            ' Only tID and tName are set; the other columns of the new row keep the table's
            ' defaults.
            odr_TeamID = odt_Team.NewRow
            odr_TeamID("tID") = ol_TeamID
            odr_TeamID("tName") = cboTeam.Text
            
            odt_Team.Rows.Add(odr_TeamID)
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        Finally
            odr_TeamID = Nothing
        End Try
    End Sub

    Sub wp_Clear() Implements ITransaction.wp_Clear

    End Sub

    Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    ''' <summary>
    ''' Rows.Find needs a primary key on the table; if no row matches, odr_Team is Nothing and the
    ''' later IndexOf and indexer calls throw into the message box.
    ''' </summary>
    Sub wp_Edit() Implements ITransaction.wp_Edit
        Try
            Dim odr_Team As DataRow
            Dim ol_Index As Long

            odr_Team = odt_Team.Rows.Find(wl_AdhocTeamID)
            For Each odr_Other As DataRow In odt_Team.Rows
                ' The row being edited is excluded, so keeping its own team is allowed: editing
                ' key 7 whose tID is 3 and choosing team 3 again passes, while choosing a team
                ' held by another live row fails.
                If odr_Other IsNot odr_Team AndAlso odr_Other("IsDeleted") = False AndAlso odr_Other("tID") = CLng(cboTeam.SelectedValue) Then
                    errProvider.SetError(cboTeam, "Team already exists")
                    Exit Sub
                End If
            Next
            errProvider.SetError(cboTeam, "")
            ol_Index = odt_Team.Rows.IndexOf(odr_Team)
            ' The row is reached through its index, so both tID and tName are written to the same
            ' found row.
            odt_Team.Rows(CInt(ol_Index))("tID") = cboTeam.SelectedValue
            odt_Team.Rows(CInt(ol_Index))("tName") = cboTeam.Text
           
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
    End Sub

    Sub wp_Fill() Implements ITransaction.wp_Fill
        Try
            Dim os_SQLStatement As String

            ' Only active teams are listed, sorted by name; tName is shown and tID becomes
            ' SelectedValue.
            os_SQLStatement = " SELECT tID, tName FROM Team WHERE tIsActive= " & ClsValueParser.BooleanValue(True) & " ORDER BY tName asc"
            cboTeam.DataSource = clsDataStore.Access.FillStatement(os_SQLStatement)
            cboTeam.DisplayMember = "tName"
            cboTeam.ValueMember = "tID"
            If cboTeam.Items.Count > 0 Then
                cboTeam.SelectedIndex = 0
                ' The combo ends with no selection, so SelectedValue is Nothing and wp_Ok asks the
                ' user to pick a team until one is chosen.
                cboTeam.SelectedIndex = -1
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
    End Sub

    Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Try
            Dim odr_Team As DataRow
            ' Like wp_Edit, this depends on a primary key; a missing row makes the indexer throw
            ' and only the message box appears.
            odr_Team = odt_Team.Rows.Find(wl_AdhocTeamID)
            cboTeam.SelectedValue = odr_Team("tID")
            odr_Team = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Escape asks for confirmation before closing. Ctrl+O behaves like the OK button and runs only
    ''' while that button is both enabled and visible.
    ''' </summary>
    Private Sub frmAdhocTeam_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim ol_Answer As Long
        Try
            If e.KeyValue = Keys.Escape Then
                ol_Answer = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker")
                If ol_Answer = MsgBoxResult.Yes Then wp_Close()
            End If

            If e.Control Then
                Select Case e.KeyData
                    Case Keys.Control + Keys.O
                        If btnOk.Enabled And btnOk.Visible Then wp_Ok()

                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
    End Sub
    Private Sub frmAdhocTeam_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Rights are checked first so btnAddTeam is already set before the user can interact
            ' with the form.
            wp_CheckRightsOnLoad()
            wp_Fill()
            ' Retrieve runs after Fill because it selects a value that must already be in the
            ' combo's data source.
            If wl_AdhocTeamID > 0 Then wp_Retrieve()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        Finally
            Me.Cursor = Cursors.Arrow

        End Try
    End Sub


    ''' <summary>
    ''' Closes this form, then reuses the shared frmTeam instance held in ObjectForm if one exists;
    ''' otherwise it creates one as an MDI child of ow_Main.
    ''' </summary>
    Private Sub btnAddTeam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddTeam.Click
        Try
            If MessageBox.Show("This will close the current form?", "About to Close", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                Me.Close()
                If IsNothing(ObjectForm.ObjFrmTeam) Then
                    ObjectForm.ObjFrmTeam = New frmTeam()
                    ObjectForm.ObjFrmTeam.MdiParent = ow_Main
                    ObjectForm.ObjFrmTeam.Show()
                Else : ObjectForm.ObjFrmTeam.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
    End Sub

    ''' <summary>
    ''' Runs the same query and selection reset as wp_Fill, so any earlier choice is cleared after a
    ''' reload.
    ''' </summary>
    Private Sub btnTeamRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTeamRefresh.Click
        Try
            Dim os_SQLStatement As String

            os_SQLStatement = " SELECT tID, tName FROM Team WHERE tIsActive= " & ClsValueParser.BooleanValue(True) & " ORDER BY tName asc"
            cboTeam.DataSource = clsDataStore.Access.FillStatement(os_SQLStatement)
            cboTeam.DisplayMember = "tName"
            cboTeam.ValueMember = "tID"
            If cboTeam.Items.Count > 0 Then
                cboTeam.SelectedIndex = 0
                cboTeam.SelectedIndex = -1
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
    End Sub


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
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

    Private Sub wp_Ok()
        Try
            ' Example: with a team chosen, StaticID 0 adds a row and StaticID 7 edits the row
            ' whose key is 7; with no team chosen, only the error text is set.
            If IsNothing(cboTeam.SelectedValue) = False Then
                If wl_AdhocTeamID = 0 Then
                    wp_Add()
                Else : wp_Edit()
                End If
            Else : errProvider.SetError(cboTeam, "Please select the Team Name")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
    End Sub
    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Return Nothing
    End Function

    Private Sub wp_CheckRightsOnLoad()
        Dim ollAccess As Boolean
        Dim os_SQLStatement As String

        Try
            ' Reads the view right for module 3 under the current user's profile to decide whether
            ' the button that opens the team form is enabled.
            os_SQLStatement = "SELECT prCanView FROM ProfileRights WHERE modID = " & 3 & " AND profID = " & ObjectForm.gl_ProfileID
            ollAccess = CBool(clsDataStore.Access.GetSingleValue(os_SQLStatement))

            If ollAccess = True Then
                btnAddTeam.Enabled = True

            Else : btnAddTeam.Enabled = False
            End If

        Catch ex As Exception
            ' Any failure, including a value CBool cannot convert, leaves the add-team button
            ' disabled.
            btnAddTeam.Enabled = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
    End Sub

    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = gc_BackColor
            TlStrip.BackColor = gc_BackColor

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
    End Sub
    Public Sub New()
        InitializeComponent()
        ' Set after InitializeComponent, because TlStrip does not exist until then.
        TlStrip.Renderer = New ClsToolbarRenderer
    End Sub
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            wp_Ok()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")

        End Try
    End Sub


End Class
