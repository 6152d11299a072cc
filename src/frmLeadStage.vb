' Lets the user set the lead stage of one enquiry. On load it checks the profile's view right to
' enable the add-stage button, fills the stage list with active lead-stage parameters, and shows
' the enquiry's current stage. Saving writes the chosen stage's ID into the Enquiry row, keeps its
' display name in StageName and closes the form. EnquiryID must be set before the form loads,
' because both the current-stage lookup and the update filter on it.
Option Explicit On
Public Class frmLeadStage
    Implements ITransaction
    ''' <summary>
    ''' Enquiry key that the current-stage query and the update both filter on; it is 0 until the
    ''' caller sets EnquiryID.
    ''' </summary>
    Private wl_EnqID As Long
    ''' <summary>
    ''' Holds the stage name read on load, then the stage name picked on save, so a caller can read
    ''' StageName after the form closes.
    ''' </summary>
    Private ls_stageName as string
    Public Property EnquiryID() As Long
        Get
            Return wl_EnqID
        End Get
        Set(ByVal vRecID As Long)
            wl_EnqID = vRecID
        End Set
    End Property
    Public Property StageName() As string
        Get
            Return ls_stageName
        End Get
        Set(value As string)
            ls_stageName = value
        End Set
    End Property
#Region "Form Events"


    Private Sub frmLeadStage_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Esc closes only after a Yes answer. Ctrl+S saves only while the Save button is both enabled
    ''' and visible, so the shortcut obeys the same limits as the button.
    ''' </summary>
    Private Sub frmLeadStage_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim ll_ret As Long
        Try
            If e.KeyValue = 27 Then ''27 : Esc
                ll_ret = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker")
                If ll_ret = MsgBoxResult.Yes Then
                    wp_Close()
                End If
            End If
            If e.Control = True Then
                Select Case e.KeyData
                    Case Keys.Control Or Keys.S
                        If btnSave.Enabled = True And btnSave.Visible = True Then
                            wp_Save()
                        End If
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Rights are checked first, then the list is filled, then the current stage is read; each step
    ''' reports its own errors, so a later step still runs if an earlier one fails.
    ''' </summary>
    Private Sub frmLeadStage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_CheckViewRightsOnLoad()
            wp_Fill()
            wp_Retrieve()
           
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "ITransaction"
    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
    End Function
    Public Sub wp_Add() Implements ITransaction.wp_Add
    End Sub
    Public Sub wp_Clear() Implements ITransaction.wp_Clear
    End Sub

    Public Sub wp_Delete() Implements ITransaction.wp_Delete
    End Sub

    Public Sub wp_Edit() Implements ITransaction.wp_Edit
    End Sub
    Public Sub wp_Fill() Implements ITransaction.wp_Fill
        Dim ldt_Stage As New DataTable
        Dim ls_Stage As String
        Try
            ''stage
            ls_Stage = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID=" & eUsrParent.LeadStage

            ' Only active child parameters whose parent is the lead-stage type are listed, keyed
            ' by usrcID and shown by usrcName.
            ls_Stage = ls_Stage & _
                " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & ""
            clsDataStore.Access.FillStatement(ls_Stage, ldt_Stage)
            cboStage.DataSource = ldt_Stage
            cboStage.DisplayMember = "usrcName"
            cboStage.ValueMember = "usrcID"
            ' Clears the default first-row selection so nothing is preselected; Save then refuses
            ' to run until the user picks a stage.
            If cboStage.Items.Count > 0 Then
                cboStage.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Reads prCanView for module 1 and the logged-in profile; a True value enables adding new
    ''' stages.
    ''' </summary>
    Private Sub wp_CheckViewRightsOnLoad()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lb_Ret As Boolean
            Dim ls_sql As String
            '' Get Rights for Profile from db
            ls_sql = "SELECT prCanView FROM ProfileRights " & _
                        "WHERE modID = " & 1 & " AND profID = " & ObjectForm.gl_ProfileID
            lb_Ret = clsDataStore.Access.GetSingleValue(ls_sql)
            If lb_Ret = True Then ''can view value is True
                ''enable the add stage 
                btnAddStage.Enabled = True
            Else
                btnAddStage.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' The LEFT JOIN still returns a row when the enquiry has no stage, but its name is null. In
    ''' that case StageName and the text box keep their current values.
    ''' </summary>
    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim ls_SQLNextStage As String = " SELECT usrcName FROM Enquiry enq " & _
                                         "LEFT JOIN usrChild usr  ON enq.enqStage_usrcID = usr.usrcID WHERE enq.enqID = " & EnquiryID
            If Not IsDBNull(clsDataStore.Access.GetSingleValue(ls_SQLNextStage)) Then
                StageName = clsDataStore.Access.GetSingleValue(ls_SQLNextStage)
                txtcurStage.Text = StageName
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region
   
    ''' <summary>
    ''' Gives the toolbar strip the project's own renderer right after the designer controls are
    ''' built.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.TlStrip.Renderer = New ClsToolbarRenderer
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
    ''' <summary>
    ''' Adding a stage happens on the parameter form, so this form closes after OK and is not
    ''' updated when the new stage is created.
    ''' </summary>
    Private Sub btnAddStage_Click(sender As Object, e As System.EventArgs) Handles btnAddStage.Click
        Dim lb_Ena As Boolean
        Try
            lb_Ena = MessageBox.Show("This will close the current form?", "About to Close", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK

            If lb_Ena = True Then
                Me.Close()
                ' Only one parameter form is kept, in ObjectForm.ObjFrmParameter: a new one is
                ' made as an MDI child when none exists, otherwise the existing one is focused.
                lb_Ena = IsNothing(ObjectForm.ObjFrmParameter)
                If lb_Ena = True Then
                    ObjectForm.ObjFrmParameter = New frmParameter
                    ObjectForm.ObjFrmParameter.MdiParent = ow_Main
                    ObjectForm.ObjFrmParameter.Show()
                    ' Preselects the lead-stage parameter type so the user only has to type the
                    ' new stage's name.
                    ObjectForm.ObjFrmParameter.cboParaType.SelectedValue = eUsrParent.LeadStage
                    ObjectForm.ObjFrmParameter.TxtParameterName.Focus()
                Else
                    ObjectForm.ObjFrmParameter.Focus()
                    ObjectForm.ObjFrmParameter.cboParaType.SelectedValue = eUsrParent.LeadStage
                    ObjectForm.ObjFrmParameter.TxtParameterName.Focus()
                End If
               
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same query as wp_Fill, so stages added or deactivated elsewhere show up without
    ''' reopening the form; the current selection is cleared again.
    ''' </summary>
    Private Sub btnRefreshStage_Click(sender As Object, e As System.EventArgs) Handles btnRefreshStage.Click
        Dim ldt_Stage As New DataTable
        Dim ls_Stage As String
        Try
            ''stage
            ls_Stage = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID = " & eUsrParent.LeadStage

            ls_Stage = ls_Stage & _
                " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & ""
            clsDataStore.Access.FillStatement(ls_Stage, ldt_Stage)
            cboStage.DataSource = ldt_Stage
            cboStage.DisplayMember = "usrcName"
            cboStage.ValueMember = "usrcID"
            If cboStage.Items.Count > 0 Then
                cboStage.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            ls_Stage = Nothing
            ldt_Stage = Nothing
        End Try
    End Sub

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            wp_Save()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Both the Save button and Ctrl+S call this method; it does nothing but flag the combo until a
    ''' stage is chosen.
    ''' </summary>
    Private Sub wp_Save()
        Dim llStageID As Long
        Me.Cursor = Cursors.WaitCursor
        Try
            ' With no selection, the error provider marks the combo and Exit Try skips the update
            ' and close; the cursor is still reset afterwards.
            If IsNothing(cboStage.SelectedValue) Then
                Me.errProvider.SetError(Me.cboStage, "Please select the Lead Stage.")
                Exit Try
            End If
            llStageID = cboStage.SelectedValue
            ' For example, stage usrcID 5 on enquiry 12 gives "UPDATE Enquiry SET
            ' enqStage_usrcID=5 WHERE Enqid =12".
            clsDataStore.Access.UpdateStatement("UPDATE Enquiry SET enqStage_usrcID=" & llStageID & " WHERE Enqid =" & wl_EnqID)
            ' The name is taken from the selected row's display text, so it matches what the user
            ' saw in the list.
            ls_stageName = cboStage.GetItemText(cboStage.SelectedItem)
            ' Clears an error left by an earlier empty save before the form closes.
            Me.errProvider.SetError(Me.cboStage, "")
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
End Class
