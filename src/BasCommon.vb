' Common helpers every screen uses: window title, search-combo rows, search-text check, colours,
' the main window, module rights and the licence object.
Public Module BasCommon

    ''' <summary>Background colour of the screens and their tool strips.</summary>
    Public ReadOnly gc_BackColor As Color = Color.White

    ''' <summary>The main MDI window; child windows use it as MdiParent.</summary>
    Public ow_Main As frmMain

    ''' <summary>The licence of this copy, set by gf_SetLicenseObject.</summary>
    Public og_License As LicenceStandIn

    ''' <summary>Rights of the signed-in profile on one module.</summary>
    Public Class ModuleRights
        Public Property CanView As Boolean
        Public Property CanAdd As Boolean
        Public Property CanEdit As Boolean
        Public Property canDelete As Boolean
        Public Property canExportExcel As Boolean
    End Class

    ''' <summary>Sets the caption of a window (called again on every client size change).</summary>
    Public Sub gp_SetFormTitle(ByVal po_Form As Form, ByVal ps_Title As String)
        po_Form.Text = ps_Title
    End Sub

    ''' <summary>Removes from a search-combo table the row whose ID equals pl_ID.</summary>
    Public Sub gp_RemoveRow_SearchCombo(ByVal po_Table As DataTable, ByVal pl_ID As Integer)
        For li_Row As Integer = po_Table.Rows.Count - 1 To 0 Step -1
            Dim lo_ID As Object = po_Table.Rows(li_Row)("ID")
            If Not IsDBNull(lo_ID) AndAlso CStr(lo_ID) = CStr(pl_ID) Then
                po_Table.Rows.RemoveAt(li_Row)
            End If
        Next
    End Sub

    ''' <summary>Labels a chart table's NULL group (a LEFT JOIN without a match) in whichever row it
    ''' comes back; the table in memory only.</summary>
    Public Sub gp_LabelNullGroup(ByVal po_Table As DataTable, ByVal ps_Column As String, ByVal ps_Label As String)
        For Each ldr_Row As DataRow In po_Table.Rows
            If ldr_Row.IsNull(ps_Column) Then
                ldr_Row(ps_Column) = ps_Label
            End If
        Next
    End Sub

    ''' <summary>True when a search text holds any of ' * [ ].</summary>
    Public Function HasSpecialChr(ByVal ps_Text As String) As Boolean
        If ps_Text Is Nothing Then Return False
        Return ps_Text.IndexOfAny(New Char() {"'"c, "*"c, "["c, "]"c}) >= 0
    End Function

    ''' <summary>Reads the rights of the signed-in profile on one module from ProfileRights. The
    ''' system administrator (gl_ProfileID = -1) has every right; no row means no right.</summary>
    Public Function gf_GetModuleRights(ByVal pe_Module As eModules) As ModuleRights
        Dim lo_Rights As New ModuleRights
        Dim lo_Row As DataRow = modLogin.wf_Row(CInt(pe_Module))
        lo_Rights.CanView = modLogin.wf_Right(lo_Row, "prCanView")
        lo_Rights.CanAdd = modLogin.wf_Right(lo_Row, "prCanAdd")
        lo_Rights.CanEdit = modLogin.wf_Right(lo_Row, "prCanEdit")
        lo_Rights.canDelete = modLogin.wf_Right(lo_Row, "prCanDelete")
        lo_Rights.canExportExcel = modLogin.wf_Right(lo_Row, "prCanExport")
        Return lo_Rights
    End Function

    ''' <summary>Creates the licence object of this copy. The licence library is not available, so
    ''' the object is a stand-in that refuses (see stubs/Libraries/License.vb).</summary>
    Public Function gf_SetLicenseObject() As Boolean
        Try
            og_License = New LicenceStandIn()
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Return False
        End Try
    End Function

End Module
