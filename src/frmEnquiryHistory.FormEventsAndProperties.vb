' Part of the form that shows lead history for one of four scopes ("My", "Adhoc", "Team",
' "Organization"), chosen by the CallingFrm string. That string sets the window title whenever the
' client size changes, and on closing it decides which global form reference is cleared besides
' ObjFrmEnquiryHistory. Load runs a fixed sequence of setup routines, and the Organization edition
' also reads the Team table into wodt_ReportTitle_Team. Keyboard shortcuts and button clicks only
' act when the matching control is enabled and visible, or when the relevant grid has rows.
' Clicking an enquiry row reads its ID from the first column, then clears and retrieves the form
' before setting the "Won" print items from the status text.
#Region "Implemented NameSpace"
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Drawing.Image
Imports System.IO
Imports System.Data.OleDb
Imports System.Net.Mail
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinTree
Imports System.Drawing.Drawing2D
Imports Infragistics.Win
Imports Microsoft.Office.Interop
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTiles
Imports Infragistics.Win.Misc
#End Region

Partial Public Class frmEnquiryHistory
    Inherits System.Windows.Forms.Form


#Region "COMMON VARIABLES"
    ''' <summary>
    ''' Backed by ls_callingfrm. The code in this part only recognises the four values "My",
    ''' "Adhoc", "Team" and "Organization"; any other value gives an empty title and clears no
    ''' per-scope form reference on closing.
    ''' </summary>
    Public Property CallingFrm() As String
        Get
            Return ls_callingfrm
        End Get
        Set(ByVal fvnewValue As String)
            ls_callingfrm = fvnewValue
        End Set
    End Property

#Region "Commonly Used Var for records during Create, Modify, Delete - Enquiry Transaction"
    ''' <summary>
    ''' The four pRt properties are private pass-throughs to the ws_rt fields, with no checks or
    ''' conversion.
    ''' </summary>
    Private Property pRtName() As String
        Get
            Return ws_rtName
        End Get
        Set(ByVal Value As String)
            ws_rtName = Value
        End Set
    End Property

    Private Property pRtAddress() As String
        Get
            Return ws_rtAddress
        End Get
        Set(ByVal Value As String)
            ws_rtAddress = Value
        End Set
    End Property

    Private Property pRtContact() As String
        Get
            Return ws_rtContact
        End Get
        Set(ByVal Value As String)
            ws_rtContact = Value
        End Set
    End Property

    Private Property pRtTaxNo() As String
        Get
            Return ws_rtTaxNo
        End Get
        Set(ByVal Value As String)
            ws_rtTaxNo = Value
        End Set
    End Property

#End Region

#Region "Dataset Declarations"
#End Region
#End Region

#Region "FORM EVENT"
    Private Sub frmEnquiryHistory_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        ' This event procedure is invoked for the following events:
        ' Maximize, UnMaximize, Minimize, UnMinimize, Change Client Size
        Me.Cursor = Cursors.WaitCursor
        ' Starts empty, so a CallingFrm that matches no Case passes "" to gp_SetFormTitle.
        Dim ls_title As String = ""
        Try
            Select Case CallingFrm
                Case "My"
                    ls_title = "My Lead History"
                Case "Adhoc"
                    ls_title = "Adhoc Lead History"
                Case "Team"
                    ls_title = "Team Lead History"
                Case "Organization"
                    ls_title = "Organization Lead History"
            End Select

            ' Runs on every client-size change, including maximize and minimize, so the title is
            ' reapplied each time the window is resized.
            gp_SetFormTitle(Me, ls_title)

        Catch ex As Exception
            ' The error is reported, not rethrown, so the cursor reset after the Try still runs.
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub frmEnquiryHistory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' 27 is the Escape key code. The window closes only after the user answers Yes.
            If e.KeyValue = 27 Then
                Dim reply As Long
                reply = MsgBox("Do you wish to close the window ?", CType(MsgBoxStyle.Question + MsgBoxStyle.YesNo, Microsoft.VisualBasic.MsgBoxStyle), "QuotationTracker")
                If reply = MsgBoxResult.Yes Then
                    wp_Close()
                End If
            End If

            ' KeyData includes the modifier bits, so these cases match only Ctrl plus the key:
            ' Ctrl+Shift+F, for example, matches nothing.
            If e.Control Then
                Select Case e.KeyData
                    Case CType(Keys.Control Or Keys.F, System.Windows.Forms.Keys)
                        If btnShowSearch.Enabled = True And btnShowSearch.Visible = True Then
                            wp_ShowSearch()
                        End If
                    ' Both the keypad Add key and the main-keyboard plus key open the menu for the
                    ' selected tab.
                    Case CType(Keys.Control Or Keys.Add, System.Windows.Forms.Keys), CType(Keys.Control Or Keys.Oemplus, System.Windows.Forms.Keys)
                        ' Each tab key maps to its own context menu, shown at offset 10,15 from
                        ' that tab's button. A tab with no matching key does nothing.
                        Select Case utcEnquiryHistory.SelectedTab.Key
                            Case "EQAttachment"
                                If btnmnuAttachViewfile.Enabled = True And btnmnuAttachViewfile.Visible = True Then
                                    cmsAttachment.Show(btnmnuAttachViewfile, 10, 15)
                                End If

                            Case "EQAttachments"
                                If btnmnuCmsFtp.Enabled = True And btnmnuCmsFtp.Visible = True Then
                                    cmsAttachmentSFtp.Show(btnmnuCmsFtp, 10, 15)
                                End If

                            Case "EQQuotation"
                                If btnmnuQuoView.Enabled = True And btnmnuQuoView.Visible = True Then
                                    cmsQuotation.Show(btnmnuQuoView, 10, 15)
                                End If

                        End Select
                End Select
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    Private Sub wp_Close()
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    Private Sub frmEnquiryHistory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The caption is cleared here and is set again through gp_SetFormTitle when the client
            ' size changes.
            Icon = My.Resources.ST_Bg_Icon
            Me.Text = ""
            ultraSearchGrpBox.BringToFront()
            wp_CP_Settings()

            grdProductDetails.DataSource = dt_ProductDetail
            grdOrderProduct.DataSource = dt_OrderProductDetail
            ' Assigning the Integer 0 to Text relies on implicit conversion and stores "0".
            txtAmount.Text = 0

            '---2009 09 Jan Common Filter Function
            wp_SetCurrentMonth()
            wp_FillDateFilter_Combo()
            ' Set after wp_FillDateFilter_Combo, because SelectedValue can only pick an item once
            ' the combo has been filled.
            cboDateFilter.SelectedValue = 0
            '------------------------------------

            wp_CheckRightsOnLoad()

            ''Genarate the Select statement according to the Calling form.
            wp_set_Title_onLoad()

            '---IF TEAM OR ORGANIZATION CALLING PROGRAM THEN SHOW RESPECTIVE REP CODE
            wp_GiveHeaderName()
            ' wp_Fill runs before the two search-fill calls. This order is kept as the form is
            ' loaded.
            wp_Fill()
            '----Fill combo values with fields shown in grid
            wp_FillSearch_Combo()
            wp_FillSearch_Text()

            '---IF CRM EDITION THEN HIDE PROJECT TAB
            wp_SetControlEdition()

            wp_SetIcon()
            wp_SetReportTitle()

            ' Only the Organization edition loads team data.
            If lg_Edition = EnumEdition.OrganizationEdition Then
                wp_Get_ReportTitle_Team()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try

    End Sub

#Region "Section for Getting Team Information"
    Private Sub wp_Get_ReportTitle_Team()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim sql As String = ""
            sql = "Select * FROM Team "
            ' Every row and column of the Team table is kept in wodt_ReportTitle_Team. A failed
            ' query shows a message and leaves the field as it was.
            wodt_ReportTitle_Team = clsDataStore.Access.FillStatement(sql)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

    Private Sub frmEnquiryHistory_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' The shared reference is always cleared. Only the reference that matches the current
            ' CallingFrm is cleared as well.
            ObjFrmEnquiryHistory = Nothing
            Select Case CallingFrm
                Case "My"
                    ObjFrmEnquiryHistory_My = Nothing
                Case "Team"
                    ObjFrmEnquiryHistory_Team = Nothing
                Case "Adhoc"
                    ObjFrmEnquiryHistory_Adhoc = Nothing
                Case "Organization"
                    ObjFrmEnquiryHistory_Org = Nothing
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

#End Region
    Private Sub grdEnquiry_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdEnquiry.CellClick
        Try

            ' For an Integer, Nothing is 0, so this exits when the grid has no rows.
            If grdEnquiry.RowCount = Nothing Then
                Exit Sub
            Else
                ' The ID comes from column 0 of the current row, not from e.RowIndex.
                wl_enqID = grdEnquiry.Item(0, grdEnquiry.CurrentRow.Index).Value
            End If

            wp_Clear()
            wp_Retrieve()
            '------------------------------------------------ 20090626
            If txtOstatus.Text = "Won" Then
                tsmiWon.Enabled = True
                tsmiWonPlainPaper.Enabled = True
                tsmiWonLetterHead.Enabled = True
            Else
                tsmiWon.Enabled = False
                tsmiWonPlainPaper.Enabled = False
                tsmiWonLetterHead.Enabled = False
            End If
            '------------------------------------------------ 20090626

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

#Region "CONTROL EVENT"
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            wp_Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    Private Sub bntViewLinkfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bntViewLinkfile.Click
        Try
            ' Only checks that the link grid has rows. An empty grid shows the warning instead of
            ' calling wp_ViewLinkfile.
            If grdFollowupLink.Rows.Count > 0 Then
                wp_ViewLinkfile()
            Else
                MsgBox(" Please Select File to View.", MsgBoxStyle.Exclamation, "QuotationTracker")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

    Private Sub btnViewFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewFile.Click
        Try
            ' The same rule applies to the attachment grid: with zero rows, wp_ViewAttachFile is
            ' not called.
            If grdAttachment.Rows.Count > 0 Then
                wp_ViewAttachFile()
            Else
                MsgBox(" Please Select File to View.", MsgBoxStyle.Exclamation, "QuotationTracker")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "QuotationTracker")
        End Try
    End Sub

#End Region


End Class
