' Builds the form's report tree, prunes it according to the product edition and the calling
' screen, and sets which grid columns show for the report the user picks. wp_CreateOrgReport must
' run first: it gives every group and report node a string key and an equal integer Tag. The
' wp_RemoveNodes procedures then find nodes by those string keys, while
' wp_HideGridColumn_Enterprise reads the Tag of the selected node. The tree, the grid, CallingFrm
' and lg_Edition are form state shared by these procedures, and each of them shows any exception
' in a message box rather than passing it to its caller.
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmReports
    Inherits System.Windows.Forms.Form


#Region " Identify Data"

#Region " Get Data"


#End Region

#Region " Set Data"

#End Region

#End Region


#Region " Internal Procedures "

#Region "Node Modifications"

    ''' <summary>
    ''' Converts the selected node's Tag to a report id. For every listed leaf id it first resets
    ''' band 0, then hides the columns that id should not show. For example, selecting Unassigned
    ''' (Tag 1104) resets the band and hides seven columns, from Tentative Closure to Assigned To.
    ''' Group tags such as 10 to 17, 1006, 1007 and 1503, and the root's 0, match neither Select, so
    ''' the grid is left as it is.
    ''' </summary>
    Private Sub wp_HideGridColumn_Enterprise()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Tag holds the Integer set in wp_CreateOrgReport and is widened to Long here; with no
            ' node selected, SelectedNode is Nothing and the resulting exception is shown by the
            ' Catch below.
            Dim lg_Report As Long = Me.tvReports.SelectedNode.Tag
            Select Case lg_Report
                Case 1001, 1002, 1003, 1004, 1005, _
                    100601, 100602, 100701, 100702, 1008, _
                    1101, 1102, 1103, 1104, _
                    1201, 1202, 1203, 1204, 1205, _
                    1301, 1302, 1303, 1304, _
                    1401, 1402, 1501, 1502, 150301, 150302, 1601, 1701


                    ' Returning band 0 to its default settings first means columns hidden for a
                    ' previously selected report do not stay hidden for this one.
                    Me.ultragrdReports.DisplayLayout.Bands(0).Reset()
            End Select

            ' Each name must match a column key in band 0; a lookup that fails raises an
            ' exception, so the later Hidden assignments in that case are skipped and the grid
            ' stays partly adjusted.
            Select Case lg_Report
                Case 1102
                    Me.ultragrdReports.DisplayLayout.Bands(0).Columns("Closure").Hidden = True
                Case 1104
                    Me.ultragrdReports.DisplayLayout.Bands(0).Columns("Tentative Closure").Hidden = True
                    Me.ultragrdReports.DisplayLayout.Bands(0).Columns("Closure").Hidden = True
                    Me.ultragrdReports.DisplayLayout.Bands(0).Columns("Next Followup Date").Hidden = True
                    Me.ultragrdReports.DisplayLayout.Bands(0).Columns("Next Followup Time").Hidden = True
                    Me.ultragrdReports.DisplayLayout.Bands(0).Columns("Next Followup Notes").Hidden = True
                    Me.ultragrdReports.DisplayLayout.Bands(0).Columns("Remind On").Hidden = True
                    Me.ultragrdReports.DisplayLayout.Bands(0).Columns("Assigned To").Hidden = True

                Case 1401
                    Me.ultragrdReports.DisplayLayout.Bands(0).Columns("Closure").Hidden = True
                Case 1402
                    Me.ultragrdReports.DisplayLayout.Bands(0).Columns("Closure").Hidden = True
                Case 150301
                    Me.ultragrdReports.DisplayLayout.Bands(0).Columns("Closure").Hidden = True
                Case 1008
                    Me.ultragrdReports.DisplayLayout.Bands(0).Columns("Fax No").Hidden = True
                Case 1501
                    Me.ultragrdReports.DisplayLayout.Bands(0).Columns("Payment Date").Hidden = True
                    Me.ultragrdReports.DisplayLayout.Bands(0).Columns("Payment Mode").Hidden = True
                    Me.ultragrdReports.DisplayLayout.Bands(0).Columns("Bank Name").Hidden = True
                    Me.ultragrdReports.DisplayLayout.Bands(0).Columns("Cheque Number").Hidden = True
                    Me.ultragrdReports.DisplayLayout.Bands(0).Columns("Amount Paid").Hidden = True
                    Me.ultragrdReports.DisplayLayout.Bands(0).Columns("Payment Notes").Hidden = True
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' Reached on both the normal and the error path, because the Catch handles every
        ' exception.
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Builds the whole tree under one root keyed "0": groups with two-digit keys 10 to 17, and
    ''' leaves whose keys extend their parent's key by two digits, e.g. Team (1006) holds 100601 and
    ''' 100602, and Won (1503) holds 150301 and 150302. Each Tag is the integer form of its key,
    ''' which wp_HideGridColumn_Enterprise reads, while the removal procedures look nodes up by the
    ''' string keys. Groups get a bold Verdana 10 font. The method only adds nodes and never clears
    ''' the tree.
    ''' </summary>
    Private Sub wp_CreateOrgReport()
        Try
            ' Every removal procedure starts its lookups from Nodes(0), so this root has to stay
            ' the tree's first top-level node.
            Dim nodReportList As System.Windows.Forms.TreeNode = Me.tvReports.Nodes.Add("0", "Report List")
            nodReportList.Tag = 0

            Dim nodReportMasters As New TreeNode
            nodReportMasters = nodReportList.Nodes.Add("10", "Masters")
            nodReportMasters.Tag = 10
            nodReportMasters.NodeFont = New Font("Verdana", 10, FontStyle.Bold)

            Dim nodReportEmployee As New TreeNode
            nodReportEmployee = nodReportMasters.Nodes.Add("1001", "Employee (Users)")
            nodReportEmployee.Tag = 1001

            Dim nodReportCustomer As New TreeNode
            nodReportCustomer = nodReportMasters.Nodes.Add("1002", "Customer")
            nodReportCustomer.Tag = 1002

            Dim nodReportProduct As New TreeNode
            nodReportProduct = nodReportMasters.Nodes.Add("1003", "Product")
            nodReportProduct.Tag = 1003

            Dim nodReportBrand As New TreeNode
            ' Brand (1008) is added before Parameter and Tax, so sibling order differs from key
            ' order; since lookups go by key, this only affects what the user sees.
            nodReportBrand = nodReportMasters.Nodes.Add("1008", "Brand")
            nodReportBrand.Tag = 1008

            Dim nodReportParameter As New TreeNode
            nodReportParameter = nodReportMasters.Nodes.Add("1004", "Parameter")
            nodReportParameter.Tag = 1004

            Dim nodReportTax As New TreeNode
            nodReportTax = nodReportMasters.Nodes.Add("1005", "Tax")
            nodReportTax.Tag = 1005

            Dim nodReportTermsMain As New TreeNode
            nodReportTermsMain = nodReportMasters.Nodes.Add("1007", "Terms")
            nodReportTermsMain.Tag = 1007
            nodReportTermsMain.NodeFont = New Font("Verdana", 10, FontStyle.Bold)
            Dim nodReportTermsList As New TreeNode
            nodReportTermsList = nodReportTermsMain.Nodes.Add("100701", "List")
            nodReportTermsList.Tag = 100701

            Dim nodReportTermsDetail As New TreeNode
            nodReportTermsDetail = nodReportTermsMain.Nodes.Add("100702", "Details")
            nodReportTermsDetail.Tag = 100702

            'Masters
            Dim nodReportTeamsMain As New TreeNode
            ' Team is a subgroup, not a report: only its leaves 100601 and 100602 are in
            ' wp_HideGridColumn_Enterprise's list, so selecting 1006 itself leaves the grid
            ' unchanged.
            nodReportTeamsMain = nodReportMasters.Nodes.Add("1006", "Team")
            nodReportTeamsMain.Tag = 1006
            nodReportTeamsMain.NodeFont = New Font("Verdana", 10, FontStyle.Bold)
            Dim nodReportTeamsList As New TreeNode
            nodReportTeamsList = nodReportTeamsMain.Nodes.Add("100601", "List")
            nodReportTeamsList.Tag = 100601

            Dim nodReportTeamsEmployee As New TreeNode
            nodReportTeamsEmployee = nodReportTeamsMain.Nodes.Add("100602", "Employees")
            nodReportTeamsEmployee.Tag = 100602

            Dim nodReportLeads As New TreeNode
            ' Lead sits directly under the root like groups 12 to 17; the removal procedures drop
            ' a whole group such as "11" by removing this node, which takes all its leaves with
            ' it.
            nodReportLeads = nodReportList.Nodes.Add("11", "Lead")
            nodReportLeads.Tag = 11

            nodReportLeads.NodeFont = New Font("Verdana", 10, FontStyle.Bold)
            'Lead 
            Dim nodReportLeadsList As New TreeNode

            nodReportLeadsList = nodReportLeads.Nodes.Add("1101", "List")
            nodReportLeadsList.Tag = 1101

            Dim nodReportLeadsOpen As New TreeNode
            nodReportLeadsOpen = nodReportLeads.Nodes.Add("1102", "Open")
            nodReportLeadsOpen.Tag = 1102

            Dim nodReportLeadsProduct As New TreeNode
            nodReportLeadsProduct = nodReportLeads.Nodes.Add("1103", "Products")
            nodReportLeadsProduct.Tag = 1103

            Dim nodReportLeadsUnassign As New TreeNode
            nodReportLeadsUnassign = nodReportLeads.Nodes.Add("1104", "Unassigned")
            nodReportLeadsUnassign.Tag = 1104

            'Followup
            Dim nodReportFollowupsMain As New TreeNode
            nodReportFollowupsMain = nodReportList.Nodes.Add("12", "Followup")
            nodReportFollowupsMain.Tag = 12
            nodReportFollowupsMain.NodeFont = New Font("Verdana", 10, FontStyle.Bold)
            Dim nodReportFollowupList As New TreeNode
            nodReportFollowupList = nodReportFollowupsMain.Nodes.Add("1201", "List")
            nodReportFollowupList.Tag = 1201

            Dim nodReportFollowupPending As New TreeNode
            nodReportFollowupPending = nodReportFollowupsMain.Nodes.Add("1202", "Pending")
            nodReportFollowupPending.Tag = 1202

            Dim nodReportFollowupNoAction As New TreeNode
            nodReportFollowupNoAction = nodReportFollowupsMain.Nodes.Add("1203", "Unattended")
            nodReportFollowupNoAction.Tag = 1203

            Dim nodReportFollowupAttachment As New TreeNode
            nodReportFollowupAttachment = nodReportFollowupsMain.Nodes.Add("1204", "Attachment")
            nodReportFollowupAttachment.Tag = 1204

            Dim nodReportFollowupAttachments As New TreeNode
            nodReportFollowupAttachments = nodReportFollowupsMain.Nodes.Add("1205", "Attachment(S)")
            nodReportFollowupAttachments.Tag = 1205

            'Quotation
            Dim nodReportQuotationMain As New TreeNode
            nodReportQuotationMain = nodReportList.Nodes.Add("13", "Quotation")
            nodReportQuotationMain.Tag = 13
            nodReportQuotationMain.NodeFont = New Font("Verdana", 10, FontStyle.Bold)
            Dim nodReportQuotationList As New TreeNode
            nodReportQuotationList = nodReportQuotationMain.Nodes.Add("1301", "List")
            nodReportQuotationList.Tag = 1301

            Dim nodReportQuotationProduct As New TreeNode
            nodReportQuotationProduct = nodReportQuotationMain.Nodes.Add("1302", "Products")
            nodReportQuotationProduct.Tag = 1302

            Dim nodReportQuotationTax As New TreeNode
            nodReportQuotationTax = nodReportQuotationMain.Nodes.Add("1303", "Tax")
            nodReportQuotationTax.Tag = 1303

            Dim nodReportQuotationTerms As New TreeNode
            nodReportQuotationTerms = nodReportQuotationMain.Nodes.Add("1304", "Terms")
            nodReportQuotationTerms.Tag = 1304

            'Tentative Closure
            Dim nodReportTentativeMain As New TreeNode
            ' Tentative Closure (14) is built for every caller, yet each of the Lite, Basic,
            ' Standard, Professional and Premium procedures removes it unconditionally.
            nodReportTentativeMain = nodReportList.Nodes.Add("14", "Tentative Closure")
            nodReportTentativeMain.Tag = 14
            nodReportTentativeMain.NodeFont = New Font("Verdana", 10, FontStyle.Bold)
            Dim nodReportTentativeList As New TreeNode
            nodReportTentativeList = nodReportTentativeMain.Nodes.Add("1401", "List")
            nodReportTentativeList.Tag = 1401

            Dim nodReportTentativeNotMarked As New TreeNode
            nodReportTentativeNotMarked = nodReportTentativeMain.Nodes.Add("1402", "UnTagged")
            nodReportTentativeNotMarked.Tag = 1402

            'Closure
            Dim nodReporClosure As New TreeNode
            nodReporClosure = nodReportList.Nodes.Add("15", "Closure")
            nodReporClosure.Tag = 15
            nodReporClosure.NodeFont = New Font("Verdana", 10, FontStyle.Bold)
            Dim nodReporClosureList As New TreeNode
            nodReporClosureList = nodReporClosure.Nodes.Add("1501", "List")
            nodReporClosureList.Tag = 1501

            Dim nodReporClosureProduct As New TreeNode
            nodReporClosureProduct = nodReporClosure.Nodes.Add("1502", "Products(Lead)")
            nodReporClosureProduct.Tag = 1502

            'Closure won
            Dim nodReporClosureWon As New TreeNode
            ' Won is nested one level deeper than the other groups, under Closure, so its leaves
            ' get the six-digit keys 150301 and 150302.
            nodReporClosureWon = nodReporClosure.Nodes.Add("1503", "Won")
            nodReporClosureWon.Tag = 1503
            nodReporClosureWon.NodeFont = New Font("Verdana", 10, FontStyle.Bold)

            Dim nodReporClosureWonList As New TreeNode
            nodReporClosureWonList = nodReporClosureWon.Nodes.Add("150301", "List")
            nodReporClosureWonList.Tag = 150301

            Dim nodReporClosureWonProduct As New TreeNode
            nodReporClosureWonProduct = nodReporClosureWon.Nodes.Add("150302", "Products")
            nodReporClosureWonProduct.Tag = 150302


            ' Others (16) is added only for the organization screen; only wp_RemoveNodes_Lite
            ' removes key "16", and only in its "Organization" branch, which matches this
            ' condition.
            If CallingFrm = "Organization" Then
                'Others

                Dim nodReportOthers As New TreeNode
                nodReportOthers = nodReportList.Nodes.Add("16", "Others")
                ' Only groups 16 and 17 and their leaves set ImageKey and SelectedImageKey; every
                ' other node keeps the tree's default image settings.
                nodReportOthers.ImageKey = "Folder-2018.png"
                nodReportOthers.SelectedImageKey = "Folder-2018.png"
                nodReportOthers.Tag = 16
                nodReportOthers.NodeFont = New Font("Verdana", 10, FontStyle.Bold)
                Dim nodReportOthersLast As New TreeNode
                nodReportOthersLast = nodReportOthers.Nodes.Add("1601", "Last Login")
                nodReportOthersLast.ImageKey = "Report-2018.png"
                nodReportOthersLast.SelectedImageKey = "Report-2018.png"
                nodReportOthersLast.Tag = 1601
            End If


            'ImagesOthers
            Dim nodReportOthersMain As New TreeNode
            ' More (17) is created for every caller, but Lite, Basic and Standard always remove
            ' it, and Professional and Premium remove it in both of their caller branches.
            nodReportOthersMain = nodReportList.Nodes.Add("17", "More")
            nodReportOthersMain.ImageKey = "Folder-2018.png"
            nodReportOthersMain.SelectedImageKey = "Folder-2018.png"
            nodReportOthersMain.Tag = 17
            nodReportOthersMain.NodeFont = New Font("Verdana", 10, FontStyle.Bold)
            Dim nodReportOthersImages As New TreeNode
            nodReportOthersImages = nodReportOthersMain.Nodes.Add("1701", "Lead Products")
            nodReportOthersImages.ImageKey = "Report-2018.png"
            nodReportOthersImages.SelectedImageKey = "Report-2018.png"
            nodReportOthersImages.Tag = 1701
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Chooses the pruning procedure from lg_Edition: 1 calls Lite, 2 Basic, 3 Standard, 4
    ''' Professional, 7 Premium and 5 Enterprise; any other value leaves the tree as built. Every
    ''' branch finds nodes by string key, so wp_CreateOrgReport must have built the tree first.
    ''' </summary>
    Private Sub wp_RemoveNodes()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lg_SelectedEdition As Long = lg_Edition
            Select Case lg_SelectedEdition
                Case 1
                    Call wp_RemoveNodes_Lite()
                Case 2
                    Call wp_RemoveNodes_Basic()
                Case 3
                    Call wp_RemoveNodes_Standard()
                Case 4
                    Call wp_RemoveNodes_Professional()
                Case 7
                    Call wp_RemoveNodes_Premium()
                Case 5
                    Call wp_RemoveNodes_Enterprise()
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' Each called procedure already restores the arrow cursor itself; this line covers edition
        ' values that match no case and the error path.
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Trims the tree for edition 1. From "My" it drops the whole Masters group; from
    ''' "Organization" it keeps only Employee (1001) and Product (1003) under Masters and drops
    ''' Others (16). Every caller then loses the Open and Unassigned leads, Unattended and both
    ''' Attachment follow-ups, groups 13 and 14, Products(Lead) under Closure, and group 17. An
    ''' Organization tree ends with groups 10, 11, 12 and 15.
    ''' </summary>
    Private Sub wp_RemoveNodes_Lite()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' CallingFrm is matched against the exact strings "My" and "Organization"; a different
            ' value skips this Select, but the removals after it still run.
            Select Case Me.CallingFrm
                Case "My"
                    Dim nodRemove As System.Windows.Forms.TreeNode = Me.tvReports.Nodes(0).Nodes("10")
                    ' TreeNodeCollection.Remove calls Remove on the node itself, so passing a
                    ' nested node to the top-level collection still detaches it from its real
                    ' parent, together with its children.
                    Me.tvReports.Nodes.Remove(nodRemove)

                Case "Organization"
                    ' If a key is not in the tree, the indexer returns Nothing and the next Remove
                    ' or .Nodes access throws; the Catch shows the error and every later removal
                    ' in this procedure is skipped.
                    Dim nodRemove As System.Windows.Forms.TreeNode = Me.tvReports.Nodes(0).Nodes("10").Nodes("1002")
                    Me.tvReports.Nodes.Remove(nodRemove)

                    nodRemove = Me.tvReports.Nodes(0).Nodes("10").Nodes("1004")
                    Me.tvReports.Nodes.Remove(nodRemove)

                    nodRemove = Me.tvReports.Nodes(0).Nodes("10").Nodes("1005")
                    Me.tvReports.Nodes.Remove(nodRemove)

                    nodRemove = Me.tvReports.Nodes(0).Nodes("10").Nodes("1006")
                    Me.tvReports.Nodes.Remove(nodRemove)

                    nodRemove = Me.tvReports.Nodes(0).Nodes("10").Nodes("1007")
                    Me.tvReports.Nodes.Remove(nodRemove)

                    nodRemove = Me.tvReports.Nodes(0).Nodes("10").Nodes("1008")
                    Me.tvReports.Nodes.Remove(nodRemove)


                    nodRemove = Me.tvReports.Nodes(0).Nodes("16")
                    Me.tvReports.Nodes.Remove(nodRemove)
            End Select

            Dim nodRemove1 As System.Windows.Forms.TreeNode = Me.tvReports.Nodes(0).Nodes("11").Nodes("1102")
            Me.tvReports.Nodes.Remove(nodRemove1)

            nodRemove1 = Me.tvReports.Nodes(0).Nodes("11").Nodes("1104")
            Me.tvReports.Nodes.Remove(nodRemove1)

            'FollowUps
            nodRemove1 = Me.tvReports.Nodes(0).Nodes("12").Nodes("1203")
            Me.tvReports.Nodes.Remove(nodRemove1)

            nodRemove1 = Me.tvReports.Nodes(0).Nodes("12").Nodes("1204")
            Me.tvReports.Nodes.Remove(nodRemove1)

            nodRemove1 = Me.tvReports.Nodes(0).Nodes("12").Nodes("1205")
            Me.tvReports.Nodes.Remove(nodRemove1)

            nodRemove1 = Me.tvReports.Nodes(0).Nodes("13")
            Me.tvReports.Nodes.Remove(nodRemove1)

            nodRemove1 = Me.tvReports.Nodes(0).Nodes("14")
            Me.tvReports.Nodes.Remove(nodRemove1)

            nodRemove1 = Me.tvReports.Nodes(0).Nodes("15").Nodes("1502")
            Me.tvReports.Nodes.Remove(nodRemove1)


            nodRemove1 = Me.tvReports.Nodes(0).Nodes("17")
            Me.tvReports.Nodes.Remove(nodRemove1)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


    ''' <summary>
    ''' Trims the tree for edition 2. From "My" it drops Masters and the Unassigned lead; from
    ''' "Organization" it keeps Employee, Product and Parameter (1001, 1003, 1004) under Masters.
    ''' Both callers then lose Tentative Closure, the Open lead, the last three follow-up leaves and
    ''' groups 13 and 17. Compared with Lite, this keeps Products(Lead) under Closure and, for the
    ''' organization screen, Unassigned leads and Others (16).
    ''' </summary>
    Private Sub wp_RemoveNodes_Basic()
        Me.Cursor = Cursors.WaitCursor

        Try
            Select Case Me.CallingFrm
                Case "My"
                    Dim nodRemove As System.Windows.Forms.TreeNode = Me.tvReports.Nodes(0).Nodes("10")
                    Me.tvReports.Nodes.Remove(nodRemove)

                    nodRemove = Me.tvReports.Nodes(0).Nodes("11").Nodes("1104")
                    Me.tvReports.Nodes.Remove(nodRemove)


                Case "Organization"
                    Dim nodRemove As System.Windows.Forms.TreeNode = Me.tvReports.Nodes(0).Nodes("10").Nodes("1002")
                    Me.tvReports.Nodes.Remove(nodRemove)

                    nodRemove = Me.tvReports.Nodes(0).Nodes("10").Nodes("1008")
                    Me.tvReports.Nodes.Remove(nodRemove)

                    nodRemove = Me.tvReports.Nodes(0).Nodes("10").Nodes("1005")
                    Me.tvReports.Nodes.Remove(nodRemove)

                    nodRemove = Me.tvReports.Nodes(0).Nodes("10").Nodes("1006")
                    Me.tvReports.Nodes.Remove(nodRemove)

                    nodRemove = Me.tvReports.Nodes(0).Nodes("10").Nodes("1007")
                    Me.tvReports.Nodes.Remove(nodRemove)
            End Select

            Dim nodRemove1 As System.Windows.Forms.TreeNode = Me.tvReports.Nodes(0).Nodes("14")
            Me.tvReports.Nodes.Remove(nodRemove1)

            nodRemove1 = Me.tvReports.Nodes(0).Nodes("11").Nodes("1102")
            Me.tvReports.Nodes.Remove(nodRemove1)


            'FollowUps
            nodRemove1 = Me.tvReports.Nodes(0).Nodes("12").Nodes("1203")
            Me.tvReports.Nodes.Remove(nodRemove1)

            nodRemove1 = Me.tvReports.Nodes(0).Nodes("12").Nodes("1204")
            Me.tvReports.Nodes.Remove(nodRemove1)

            nodRemove1 = Me.tvReports.Nodes(0).Nodes("12").Nodes("1205")
            Me.tvReports.Nodes.Remove(nodRemove1)

            nodRemove1 = Me.tvReports.Nodes(0).Nodes("13")
            Me.tvReports.Nodes.Remove(nodRemove1)

            nodRemove1 = Me.tvReports.Nodes(0).Nodes("17")
            Me.tvReports.Nodes.Remove(nodRemove1)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Trims the tree for edition 3, which removes the Lead, Followup and Closure groups for both
    ''' callers. A "My" tree is left with only Quotation (13). An Organization tree keeps Masters
    ''' with Employee, Product, Tax and Terms, plus Quotation and Others (16).
    ''' </summary>
    Private Sub wp_RemoveNodes_Standard()
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case Me.CallingFrm
                Case "My"
                    Dim nodRemove As System.Windows.Forms.TreeNode = Me.tvReports.Nodes(0).Nodes("10")
                    Me.tvReports.Nodes.Remove(nodRemove)

                    nodRemove = Me.tvReports.Nodes(0).Nodes("11")
                    Me.tvReports.Nodes.Remove(nodRemove)

                    nodRemove = Me.tvReports.Nodes(0).Nodes("12")
                    Me.tvReports.Nodes.Remove(nodRemove)

                    nodRemove = Me.tvReports.Nodes(0).Nodes("15")
                    Me.tvReports.Nodes.Remove(nodRemove)

                Case "Organization"
                    Dim nodRemove As System.Windows.Forms.TreeNode = Me.tvReports.Nodes(0).Nodes("10").Nodes("1004")
                    Me.tvReports.Nodes.Remove(nodRemove)

                    nodRemove = Me.tvReports.Nodes(0).Nodes("10").Nodes("1002")
                    Me.tvReports.Nodes.Remove(nodRemove)

                    nodRemove = Me.tvReports.Nodes(0).Nodes("10").Nodes("1006")
                    Me.tvReports.Nodes.Remove(nodRemove)

                    nodRemove = Me.tvReports.Nodes(0).Nodes("10").Nodes("1008")
                    Me.tvReports.Nodes.Remove(nodRemove)

                    nodRemove = Me.tvReports.Nodes(0).Nodes("11")
                    Me.tvReports.Nodes.Remove(nodRemove)

                    nodRemove = Me.tvReports.Nodes(0).Nodes("12")
                    Me.tvReports.Nodes.Remove(nodRemove)

                    nodRemove = Me.tvReports.Nodes(0).Nodes("15")
                    Me.tvReports.Nodes.Remove(nodRemove)

            End Select

            Dim nodRemove1 As System.Windows.Forms.TreeNode = Me.tvReports.Nodes(0).Nodes("14")
            Me.tvReports.Nodes.Remove(nodRemove1)

            Me.tvReports.Nodes.Remove(nodRemove1)

            nodRemove1 = Me.tvReports.Nodes(0).Nodes("17")
            Me.tvReports.Nodes.Remove(nodRemove1)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Trims the tree for edition 4. A "My" tree keeps only Quotation (13); an Organization tree
    ''' keeps Masters without Team (1006), plus Quotation and Others (16). Unlike Standard, the
    ''' Organization branch keeps Customer, Parameter and Brand. More (17) is removed inside each
    ''' caller branch rather than after the Select, so a CallingFrm that matches neither case keeps
    ''' group 17.
    ''' </summary>
    Private Sub wp_RemoveNodes_Professional()
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case Me.CallingFrm
                Case "My"
                    Dim nodRemove As System.Windows.Forms.TreeNode = Me.tvReports.Nodes(0).Nodes("10")
                    Me.tvReports.Nodes.Remove(nodRemove)

                    nodRemove = Me.tvReports.Nodes(0).Nodes("11")
                    Me.tvReports.Nodes.Remove(nodRemove)

                    nodRemove = Me.tvReports.Nodes(0).Nodes("12")
                    Me.tvReports.Nodes.Remove(nodRemove)

                    nodRemove = Me.tvReports.Nodes(0).Nodes("15")
                    Me.tvReports.Nodes.Remove(nodRemove)

                    nodRemove = Me.tvReports.Nodes(0).Nodes("17")
                    Me.tvReports.Nodes.Remove(nodRemove)


                Case "Organization"
                    Dim nodRemove As System.Windows.Forms.TreeNode = Me.tvReports.Nodes(0).Nodes("10").Nodes("1006")
                    Me.tvReports.Nodes.Remove(nodRemove)

                    nodRemove = Me.tvReports.Nodes(0).Nodes("11")
                    Me.tvReports.Nodes.Remove(nodRemove)

                    nodRemove = Me.tvReports.Nodes(0).Nodes("12")
                    Me.tvReports.Nodes.Remove(nodRemove)

                    nodRemove = Me.tvReports.Nodes(0).Nodes("15")
                    Me.tvReports.Nodes.Remove(nodRemove)

                    nodRemove = Me.tvReports.Nodes(0).Nodes("17")
                    Me.tvReports.Nodes.Remove(nodRemove)
            End Select
            ' Tentative Closure (14) is the only node removed for every caller value.
            Dim nodRemove1 As System.Windows.Forms.TreeNode = Me.tvReports.Nodes(0).Nodes("14")
            Me.tvReports.Nodes.Remove(nodRemove1)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Trims the tree for edition 7 by removing exactly the same nodes, in the same order, as the
    ''' Professional procedure, so both editions show the same report list for each caller.
    ''' </summary>
    Private Sub wp_RemoveNodes_Premium()
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case Me.CallingFrm
                Case "My"
                    Dim nodRemove As System.Windows.Forms.TreeNode = Me.tvReports.Nodes(0).Nodes("10")
                    Me.tvReports.Nodes.Remove(nodRemove)

                    nodRemove = Me.tvReports.Nodes(0).Nodes("11")
                    Me.tvReports.Nodes.Remove(nodRemove)

                    nodRemove = Me.tvReports.Nodes(0).Nodes("12")
                    Me.tvReports.Nodes.Remove(nodRemove)

                    nodRemove = Me.tvReports.Nodes(0).Nodes("15")
                    Me.tvReports.Nodes.Remove(nodRemove)

                    nodRemove = Me.tvReports.Nodes(0).Nodes("17")
                    Me.tvReports.Nodes.Remove(nodRemove)


                Case "Organization"
                    Dim nodRemove As System.Windows.Forms.TreeNode = Me.tvReports.Nodes(0).Nodes("10").Nodes("1006")
                    Me.tvReports.Nodes.Remove(nodRemove)

                    nodRemove = Me.tvReports.Nodes(0).Nodes("11")
                    Me.tvReports.Nodes.Remove(nodRemove)

                    nodRemove = Me.tvReports.Nodes(0).Nodes("12")
                    Me.tvReports.Nodes.Remove(nodRemove)

                    nodRemove = Me.tvReports.Nodes(0).Nodes("15")
                    Me.tvReports.Nodes.Remove(nodRemove)

                    nodRemove = Me.tvReports.Nodes(0).Nodes("17")
                    Me.tvReports.Nodes.Remove(nodRemove)
            End Select

            Dim nodRemove1 As System.Windows.Forms.TreeNode = Me.tvReports.Nodes(0).Nodes("14")
            Me.tvReports.Nodes.Remove(nodRemove1)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#End Region


End Class
