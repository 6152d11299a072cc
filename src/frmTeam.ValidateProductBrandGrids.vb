' Checks the team form's inputs before saving, and builds the in-memory product and brand tables
' that feed the form's two grids. wf_Isvalid checks the team name, the owner, that the owner is
' not also an active team member, and, when lg_Edition is 5, that no report title field contains a
' single quote. The first failing check marks its control through errProvider, brings its tab
' forward and returns False. Each wp_TableFormat method creates its DataTable (wo_TeamProducts or
' wo_TeamBrands) and binds it to its grid. That must happen before the matching wp_AddTableStyle
' method runs, because the styling addresses grid columns by position.
Partial Public Class frmTeam
    Inherits System.Windows.Forms.Form
    Implements ITransaction

    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid


        Dim Message As String = ""
        Try
            ' The member-grid error is cleared first, so an owner conflict reported by an earlier
            ' call does not stay on screen once the checks pass or stop at an earlier field.
            errProvider.SetError(Me.grdTeamMember, "")

            ' Trim makes a name of only spaces count as empty. Return Nothing in a Boolean
            ' function yields False, so the caller sees a failed validation.
            If Trim(Me.txtTeamName.Text) = "" Then
                errProvider.SetError(Me.txtTeamName, "Please enter Team Name")
                Me.txtTeamName.Focus()
                Me.utcTeam.Tabs(0).Selected = True
                Return Nothing
            Else
                errProvider.SetError(Me.txtTeamName, "")
            End If

            ' SelectedValue is Nothing when no owner has been picked from the combo.
            If IsNothing(Me.cboOwner.SelectedValue) Then
                errProvider.SetError(Me.cboOwner, "Please select a Owner Name")
                Me.cboOwner.Focus()
                Me.utcTeam.Tabs(0).Selected = True
                Return Nothing
            Else
                errProvider.SetError(Me.cboOwner, "")
            End If

            'ckeck that employee selected as owner is not in team member
            Dim dr As DataRow = odt_TeamMembers.NewRow
            ' If SelectedValue cannot be converted to Long, the exception goes to the Catch block
            ' and the function ends returning False.
            Dim ownerID As Long = CLng(Me.cboOwner.SelectedValue)
            Dim ownerName As String = Me.cboOwner.Text
            For Each dr In odt_TeamMembers.Rows
                ' Only members not flagged IsDeleted count. With owner ID 12, a member row with
                ' empID 12 and IsDeleted False fails the check, while the same row flagged
                ' IsDeleted True passes. VB's And evaluates both sides.
                If dr("IsDeleted") = False And dr("empID") = ownerID Then
                    errProvider.SetError(Me.grdTeamMember, "The employee " & ownerName & " is owner")
                    Me.utcTeam.Tabs("TeamMember").Selected = True
                    Return Nothing
                Else
                    errProvider.SetError(Me.grdTeamMember, "")
                End If
            Next

            ' The report title fields are checked only for edition 5. They are checked in order,
            ' and the first field containing a single quote stops validation.
            If lg_Edition = 5 Then
                If Me.txtReportName.Text.Contains("'") Then
                    errProvider.SetError(Me.txtReportName, "Single quote character is not permitted")
                    Me.utcTeam.Tabs("TeamReportTitle").Selected = True
                    Return Nothing
                Else
                    errProvider.SetError(Me.txtReportName, "")
                End If

                If Me.txtReportAddress.Text.Contains("'") Then
                    errProvider.SetError(Me.txtReportAddress, "Single quote character is not permitted")
                    Me.utcTeam.Tabs("TeamReportTitle").Selected = True
                    Return Nothing
                Else
                    errProvider.SetError(Me.txtReportAddress, "")
                End If

                If Me.txtReportContact.Text.Contains("'") Then
                    errProvider.SetError(Me.txtReportContact, "Single quote character is not permitted")
                    Me.utcTeam.Tabs("TeamReportTitle").Selected = True
                    Return Nothing
                Else
                    errProvider.SetError(Me.txtReportContact, "")
                End If

                If Me.txtReportTaxNo.Text.Contains("'") Then
                    errProvider.SetError(Me.txtReportTaxNo, "Single quote character is not permitted")
                    Me.utcTeam.Tabs("TeamReportTitle").Selected = True
                    Return Nothing
                Else
                    errProvider.SetError(Me.txtReportTaxNo, "")
                End If
            End If

            ' Reached only when every earlier check has passed.
            Return True
        Catch ex As Exception
            ' After the message the function falls off its end, so it returns the Boolean default,
            ' False.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
Out:
    End Function

#Region "TAB PRODUCT"

#Region "Function"
    ''' <summary>
    ''' Column order here fixes the grid column indexes used by wp_AddTableStyleProduct: 0
    ''' TeamProductStaticID, 1 tpID, 2 tID, 3 prodID, 4 ProdName, 5 IsDeleted, 6 IsDirty. Each call
    ''' replaces wo_TeamProducts with a new, empty table.
    ''' </summary>
    Private Sub wp_TableFormatProduct()
        Try
            wo_TeamProducts = New DataTable

            'create column id and make it key table
            wo_TeamProducts.Columns.Add.ColumnName = "TeamProductStaticID"
            wo_TeamProducts.Columns("TeamProductStaticID").DataType = GetType(Long)
            ' The auto-increment key gives each row a local ID starting at 1 (1, 2, 3…). This ID
            ' is separate from tpID, which defaults to 0.
            wo_TeamProducts.PrimaryKey = New DataColumn() {wo_TeamProducts.Columns("TeamProductStaticID")}
            wo_TeamProducts.Columns("TeamProductStaticID").AutoIncrement = True
            wo_TeamProducts.Columns("TeamProductStaticID").AutoIncrementSeed = 1

            'tpID
            wo_TeamProducts.Columns.Add.ColumnName = "tpID"
            wo_TeamProducts.Columns("tpID").DataType = GetType(Long)
            wo_TeamProducts.Columns("tpID").DefaultValue = 0

            'tID
            wo_TeamProducts.Columns.Add.ColumnName = "tID"
            wo_TeamProducts.Columns("tID").DataType = GetType(Long)
            wo_TeamProducts.Columns("tID").DefaultValue = 0

            'prodID
            wo_TeamProducts.Columns.Add.ColumnName = "prodID"
            wo_TeamProducts.Columns("prodID").DataType = GetType(Long)
            wo_TeamProducts.Columns("prodID").DefaultValue = 0

            'ProdName
            wo_TeamProducts.Columns.Add.ColumnName = "ProdName"
            wo_TeamProducts.Columns("ProdName").DataType = GetType(String)
            wo_TeamProducts.Columns("ProdName").DefaultValue = ""

            'IsDeleted
            wo_TeamProducts.Columns.Add.ColumnName = "IsDeleted"
            wo_TeamProducts.Columns("IsDeleted").DataType = GetType(Boolean)
            wo_TeamProducts.Columns("IsDeleted").DefaultValue = False

            'IsDirty
            wo_TeamProducts.Columns.Add.ColumnName = "IsDirty"
            wo_TeamProducts.Columns("IsDirty").DataType = GetType(Boolean)
            wo_TeamProducts.Columns("IsDirty").DefaultValue = False

            ' A grid bound to a DataTable shows its DefaultView. Rows with IsDeleted set to True
            ' therefore disappear from the grid but stay in wo_TeamProducts.
            wo_TeamProducts.DefaultView.RowFilter = "IsDeleted=false"
            Me.grdProducts.DataSource = wo_TeamProducts
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
Out:
        ' The cursor is reset here whether or not the Try block threw.
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Requires grdProducts to be bound to the table from wp_TableFormatProduct. Only column 4, the
    ''' product name, stays visible, and it is read-only. A grid with fewer than seven columns makes
    ''' the indexing throw, which is reported in the Catch.
    ''' </summary>
    Private Sub wp_AddTableStyleProduct()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Column headers use 9-point bold Tahoma.
            Me.grdProducts.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)

            With Me.grdProducts
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False

                .Columns(4).HeaderText = "Product"
                .Columns(4).Width = 150
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).Visible = False
                .Columns(6).Visible = False
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
Out:
        ' The wait cursor set at the start is restored even after an exception.
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region


#End Region

#Region "TAB BRAND"

#Region "Function"

    ''' <summary>
    ''' Mirrors wp_TableFormatProduct for brands. The columns are 0 TeamBrandStaticID, 1 tbID, 2
    ''' tID, 3 bndID, 4 bndName, 5 IsDeleted, 6 IsDirty, and wp_AddTableStyleBrand relies on this
    ''' order.
    ''' </summary>
    Private Sub wp_TableFormatBrand()
        Try
            wo_TeamBrands = New DataTable

            'create column id and make it key table
            wo_TeamBrands.Columns.Add.ColumnName = "TeamBrandStaticID"
            wo_TeamBrands.Columns("TeamBrandStaticID").DataType = GetType(Long)
            ' The primary key is the auto-increment column seeded at 1, so each new brand row gets
            ' a unique local ID even while bndID is 0.
            wo_TeamBrands.PrimaryKey = New DataColumn() {wo_TeamBrands.Columns("TeamBrandStaticID")}
            wo_TeamBrands.Columns("TeamBrandStaticID").AutoIncrement = True
            wo_TeamBrands.Columns("TeamBrandStaticID").AutoIncrementSeed = 1

            'tbID
            wo_TeamBrands.Columns.Add.ColumnName = "tbID"
            wo_TeamBrands.Columns("tbID").DataType = GetType(Long)
            wo_TeamBrands.Columns("tbID").DefaultValue = 0

            'tID
            wo_TeamBrands.Columns.Add.ColumnName = "tID"
            wo_TeamBrands.Columns("tID").DataType = GetType(Long)
            wo_TeamBrands.Columns("tID").DefaultValue = 0

            'bndID
            wo_TeamBrands.Columns.Add.ColumnName = "bndID"
            wo_TeamBrands.Columns("bndID").DataType = GetType(Long)
            wo_TeamBrands.Columns("bndID").DefaultValue = 0

            'bndName
            wo_TeamBrands.Columns.Add.ColumnName = "bndName"
            wo_TeamBrands.Columns("bndName").DataType = GetType(String)
            wo_TeamBrands.Columns("bndName").DefaultValue = ""

            'IsDeleted
            wo_TeamBrands.Columns.Add.ColumnName = "IsDeleted"
            wo_TeamBrands.Columns("IsDeleted").DataType = GetType(Boolean)
            wo_TeamBrands.Columns("IsDeleted").DefaultValue = False

            'IsDirty
            wo_TeamBrands.Columns.Add.ColumnName = "IsDirty"
            wo_TeamBrands.Columns("IsDirty").DataType = GetType(Boolean)
            wo_TeamBrands.Columns("IsDirty").DefaultValue = False

            ' Deleted brand rows are hidden through the view rather than removed from the table.
            wo_TeamBrands.DefaultView.RowFilter = "IsDeleted=false"
            Me.grdBrands.DataSource = wo_TeamBrands
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
Out:
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Requires grdBrands to be bound to wo_TeamBrands first. Only column 4, the brand name, is
    ''' shown, and it is read-only.
    ''' </summary>
    Private Sub wp_AddTableStyleBrand()
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.grdBrands.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)

            With Me.grdBrands
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = False

                .Columns(4).HeaderText = "Brand"
                .Columns(4).Width = 150
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(5).Visible = False
                .Columns(6).Visible = False
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
Out:
        ' The cursor is restored whether or not the styling threw.
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#End Region


End Class
