''' <summary>
''' A dialog that lets the user pick one active product and writes the choice into a DataTable
''' supplied by the caller. The caller sets pTeamProduct, and pTeamProductStaticID when editing,
''' before the form loads. Load fills the combo from the Product table and, for a positive ID,
''' preselects the product of the matching row. OK, by button or Ctrl+O, checks that a product is
''' chosen, appends a row when the ID is 0 and updates the keyed row otherwise, then closes. Escape
''' asks for confirmation before closing.
''' </summary>
Public Class frmTeamProducts

#Region "Declaration"
    ''' <summary>
    ''' Key of the row being edited: 0 means add mode, and Load only retrieves an existing row when
    ''' the value is greater than 0.
    ''' </summary>
    Private wl_TeamProductStaticID As Long
    ''' <summary>
    ''' Caller's table that receives the choice; it needs prodID, prodName and IsDirty columns, and
    ''' edit mode also needs a primary key so that Rows.Find can work.
    ''' </summary>
    Private wo_ProductDetail As DataTable
#End Region

#Region "Public Property"
    ''' <summary>
    ''' Must be set before the form loads, because Load and wp_Ok read it to choose between add and
    ''' edit.
    ''' </summary>
    Public Property pTeamProductStaticID() As Long
        Get
            Return wl_TeamProductStaticID
        End Get
        Set(ByVal Value As Long)
            wl_TeamProductStaticID = Value
        End Set
    End Property

    ''' <summary>
    ''' DataTable is a reference type, so the table assigned here is the same object the caller
    ''' holds, and rows added or changed by this form are visible to the caller.
    ''' </summary>
    Public Property pTeamProduct() As DataTable
        Get
            Return wo_ProductDetail
        End Get
        Set(ByVal Value As DataTable)
            wo_ProductDetail = Value
        End Set
    End Property
#End Region

#Region "Form Events"
    Private Sub frmTeamProducts_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            If e.KeyValue = Keys.Escape Then
                Dim lint_message As Long

                ' MsgBox returns a MsgBoxResult; it is held as a number and compared with vbYes.
                lint_message = MsgBox("Do you wish to close the window ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "QuotationTracker")
                If lint_message = vbYes Then
                    wp_Close()
                End If
            End If

            If e.Control = True Then
                Select Case e.KeyData
                    ' KeyData holds the key together with every modifier, so Ctrl+O matches but
                    ' Ctrl+Shift+O (Control Or Shift Or O) does not.
                    Case Keys.Control Or Keys.O
                        ' The shortcut obeys the same enabled and visible state as the OK button,
                        ' so it cannot act when the button is unavailable.
                        If btnOk.Enabled And btnOk.Visible = True Then
                            wp_Ok()
                        End If
                End Select
            End If
        Catch ex As Exception                                                                                   ' unexpected error
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub frmTeamProducts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        Try
            Me.Icon = My.Resources.ST_Bg_Icon
            cboProducts.Text = ""
            Call wp_FillCboProduct()

            ' A negative or zero ID skips retrieval and leaves the combo with no selection.
            If wl_TeamProductStaticID > 0 Then
                Call wp_Retrieve()
            End If

            Me.WindowState = FormWindowState.Normal
        Catch ex As Exception                                                                                   ' unexpected error
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "Function"
    Private Function wf_Isvalid() As Boolean
        Cursor = Cursors.WaitCursor
        Try
            ' SelectedValue is Nothing while no item is selected, which is the state
            ' wp_FillCboProduct leaves the combo in, so the user must choose explicitly.
            If IsNothing(cboProducts.SelectedValue) Then
                wf_Isvalid = False
                errProvider.SetError(cboProducts, "Please select a Product")
                cboProducts.Focus()
                Return False
            Else
                ' Clears any earlier error icon once a product has been chosen.
                errProvider.SetError(cboProducts, "")
            End If

            Return True
        Catch ex As Exception                                           ' unexpected error
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Function

    ' Called to add data
    Private Sub wp_Add()
        Cursor = Cursors.WaitCursor
        ' The row takes its columns from the caller's table and is created outside the Try so that
        ' Finally can release it.
        Dim lo_row As DataRow = wo_ProductDetail.NewRow                     'create a new row which will be added 

        Try
            lo_row.Item("prodID") = cboProducts.SelectedValue   'set prod id 
            lo_row.Item("prodName") = cboProducts.Text          'set prod name
            ' Flags the row as changed so the caller can tell which rows to persist.
            lo_row.Item("IsDirty") = True                       'update IsDirty flag
            Call wo_ProductDetail.Rows.Add(lo_row)              'add row
            Call Me.Close()
        Catch ex As Exception                                                   ' unexpected error
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            lo_row = Nothing
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ' Called to modify existing data
    Private Sub wp_Edit()
        Dim lo_row As DataRow               'Data Row
        Dim ll_row As Long                  'Row Idx

        Try
            ' Find searches the table's primary key; the row's index is then used to change the
            ' same row through Rows.
            lo_row = wo_ProductDetail.Rows.Find(wl_TeamProductStaticID)                   'look for key using primary key
            ll_row = wo_ProductDetail.Rows.IndexOf(lo_row)                                'store row index

            With wo_ProductDetail                               'get data table
                .Rows(ll_row).Item("ProdID") = cboProducts.SelectedValue         'modify prod id 
                .Rows(ll_row).Item("ProdName") = cboProducts.Text    'modify prod name
                .Rows(ll_row).Item("IsDirty") = True               'update IsDirty flag
            End With                                            'release data table

            lo_row = Nothing
            Call Me.Close()
        Catch ex As Exception                                                   ' unexpected error
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            ll_row = 0
        End Try
    End Sub

    Private Sub wp_FillCboProduct()
        Dim ls_sql As String

        Cursor = Cursors.WaitCursor

        Try
            ' Only active products are listed, sorted by name; ClsValueParser renders True in the
            ' form the SQL text needs.
            ls_sql = "Select prodID,prodName From Product WHERE ProdIsActive = " & ClsValueParser.BooleanValue(True) & " ORDER BY ProdName"

            cboProducts.DataSource = clsDataStore.Access.FillStatement(ls_sql)
            cboProducts.DisplayMember = "prodName"
            cboProducts.ValueMember = "prodID"

            If cboProducts.Items.Count > 0 Then
                ' Clearing the selection means that no product is preselected when adding.
                cboProducts.SelectedIndex = -1
            End If
        Catch ex As Exception                                                   ' unexpected error
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ' Called to retrieve line information
    Private Sub wp_Retrieve()
        Cursor = Cursors.WaitCursor
        Try
            Dim lo_row As DataRow

            lo_row = wo_ProductDetail.Rows.Find(wl_TeamProductStaticID)               'find row looking up main product
            ' A row without a product leaves the combo with no selection; otherwise the stored ID
            ' is applied through wp_SetCboProduct.
            If lo_row.IsNull("prodID") Then
                cboProducts.SelectedValue = -1
            Else
                wp_SetCboProduct(lo_row.Item("prodID"))
            End If

            'release object
            lo_row = Nothing
        Catch ex As Exception                                               ' unexpected error
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    ' Called to set current combo box
    Private Sub wp_SetCboProduct(ByVal ProductID As Long)
        Cursor = Cursors.WaitCursor
        Dim lo_DataTable As DataTable             	 'data table
        Dim lo_row As DataRow                        'data row
        Dim ls_productDesc As String                 'Product name
        Dim ls_sql As String 		    		     'sql statement

        Try
            ' An ID of 0 is treated as no product.
            If ProductID = 0 Then
                cboProducts.SelectedValue = -1
            Else
                cboProducts.SelectedValue = ProductID                   'look for Product within product combo 
                ' The combo lists only active products, so a stored product that is now inactive
                ' is not found. For example, for ID 42 the index stays -1, the name for 42 is read
                ' from Product, a row (42, name) is appended to the combo's data source, and 42 is
                ' selected again.
                If cboProducts.SelectedIndex = -1 Then                      'check if found
                    lo_DataTable = cboProducts.DataSource               'get data source
                    lo_row = lo_DataTable.NewRow                        'get blank row
                    ls_sql = "SELECT prodName FROM Product WHERE prodID=" & ProductID
                    ls_productDesc = clsDataStore.Access.GetSingleValue(ls_sql)    'get Product name
                    lo_row.Item("prodID") = ProductID                   'add element
                    lo_row.Item("prodName") = ls_productDesc
                    lo_DataTable.Rows.Add(lo_row)
                    cboProducts.SelectedValue = ProductID         'select code into combo
                End If
            End If
        Catch ex As Exception                                               	' unexpected error
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Windows.Forms.Cursors.WaitCursor
    End Sub

#End Region

#Region "Button Event"
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Cursor = Cursors.WaitCursor
        Try
            wp_Close()
        Catch ex As Exception                                                   ' unexpected error
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_Close()
        Cursor = Cursors.WaitCursor
        Try
            Me.Close()
        Catch ex As Exception                                                   ' unexpected error
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Cursor = Cursors.WaitCursor
        Try
            wp_Ok()
        Catch ex As Exception                                                   ' unexpected error
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_Ok()
        Cursor = Cursors.WaitCursor
        Try
            If wf_Isvalid() = True Then
                ' An ID of 0 adds a new row; any other value, negative ones included, edits the
                ' row found by that key.
                If wl_TeamProductStaticID = 0 Then
                    Call wp_Add()
                Else
                    Call wp_Edit()
                End If
            End If
        Catch ex As Exception                                                   ' unexpected error
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Cursor = Cursors.Arrow
    End Sub
#End Region

    ''' <summary>
    ''' Builds the designer controls first so that TlStrip exists before its renderer is replaced.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        'toolstrip renderer
        Me.TlStrip.Renderer = New ClsToolbarRenderer

    End Sub

End Class
