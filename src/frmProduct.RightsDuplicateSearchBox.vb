Imports System.Data.OleDb
Partial Public Class frmProduct
    Inherits System.Windows.Forms.Form

#Region "Control Edition "
    ''' <summary>
    ''' Hides and repositions controls for the licensed edition. Editions 5 and any value not listed
    ''' keep the designer layout unchanged.
    ''' </summary>
    Private Sub wp_SetControlEdition()
        ' The cursor is reset after the Try block, so it returns to the arrow even when an error
        ' was caught and shown.
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case modLogin.lg_Edition
                Case 1
                    'QuotationTracker
                    Me.chkIsActive.Visible = False
                    Me.lblSearchText.Visible = False
                    Me.cboSearchText.Visible = False
                    Me.txtSearchValue.Visible = False
                    Me.lblSearchCombo.Visible = False
                    Me.cboSearchCombo.Visible = False
                    Me.cboSearchValue.Visible = False
                    Me.lblProdType.Visible = False
                    Me.cboProductType.Visible = False
                    Me.btnAddProdType.Visible = False
                    Me.btnRefreshProdType.Visible = False
                    Me.lblHSNcode.Visible = False
                    Me.txtHSNCode.Visible = False
                    Me.lblProdUnit.Visible = False
                    Me.txtProdUnit.Visible = False
                    'change the design
                    Me.txtSProductName.Width = 180
                    Me.btnSearch.Location = New Point(205, 46)
                    Me.btnSearchAll.Location = New Point(19, 46)
                    Me.btnSearchClose.Location = New Point(298, 5)
                    Me.UltraSearch.Width = 350
                    ' Height is set while the panel is expanded so that it applies to the expanded
                    ' size. The panel is then collapsed again so that it starts closed.
                    Me.UltraSearch.Expanded = True
                    Me.UltraSearch.Height = 115
                    Me.UltraSearch.Expanded = False
                    Me.lblProductCode.Location = New Point(42, 63)
                    Me.txtProCode.Location = New Point(165, 59)
                    Me.lblPrice.Location = New Point(42, 94)
                    Me.txtProdPrice.Location = New Point(165, 89)
                    Me.lblProDescription.Location = New Point(42, 121)
                    Me.txtProDescription.Location = New Point(165, 118)
                    Me.chkIsActive.Location = New Point(42, 219)

                Case 2
                    'QuotationTracker_Exprt
                    Me.lblProdType.Visible = False
                    Me.cboProductType.Visible = False
                    Me.btnAddProdType.Visible = False
                    Me.btnRefreshProdType.Visible = False
                    Me.lblSearchCombo.Visible = False
                    Me.cboSearchCombo.Visible = False
                    Me.cboSearchValue.Visible = False
                    'change the design
                    Me.Label7.Location = New Point(19, 18)
                    Me.txtSProductName.Location = New Point(105, 15)
                    Me.lblSearchText.Location = New Point(19, 48)
                    Me.cboSearchText.Location = New Point(105, 44)
                    Me.txtSearchValue.Location = New Point(246, 45)
                    Me.btnSearch.Location = New Point(332, 95)
                    Me.btnSearchAll.Location = New Point(22, 95)
                    Me.lblHSNcode.Visible = False
                    Me.txtHSNCode.Visible = False
                    Me.lblProdUnit.Visible = False
                    Me.txtProdUnit.Visible = False
                    Me.lblProductCode.Location = New Point(42, 63)
                    Me.txtProCode.Location = New Point(165, 59)
                    Me.lblPrice.Location = New Point(42, 94)
                    Me.txtProdPrice.Location = New Point(165, 89)
                    Me.lblProDescription.Location = New Point(42, 121)
                    Me.txtProDescription.Location = New Point(165, 118)
                    Me.chkIsActive.Location = New Point(42, 219)

                Case 3
                    'QuotationTracker_Import
                    Me.lblProdType.Visible = False
                    Me.cboProductType.Visible = False
                    Me.btnAddProdType.Visible = False
                    Me.btnRefreshProdType.Visible = False
                    Me.lblSearchCombo.Visible = False
                    Me.cboSearchCombo.Visible = False
                    Me.cboSearchValue.Visible = False
                    Me.lblProdUnit.Visible = False
                    Me.txtProdUnit.Visible = False
                    'change the design
                    Me.Label7.Location = New Point(19, 18)
                    Me.txtSProductName.Location = New Point(105, 15)
                    Me.lblSearchText.Location = New Point(19, 48)
                    Me.cboSearchText.Location = New Point(105, 44)
                    Me.txtSearchValue.Location = New Point(246, 45)
                    Me.btnSearch.Location = New Point(332, 95)
                    Me.btnSearchAll.Location = New Point(22, 95)
                    Me.lblHSNcode.Visible = False
                    Me.txtHSNCode.Visible = False
                    Me.lblProductCode.Location = New Point(42, 63)
                    Me.txtProCode.Location = New Point(165, 59)
                    Me.lblPrice.Location = New Point(42, 94)
                    Me.txtProdPrice.Location = New Point(165, 89)
                    Me.lblProDescription.Location = New Point(42, 121)
                    Me.txtProDescription.Location = New Point(165, 118)
                    Me.chkIsActive.Location = New Point(42, 219)

                Case 7
                    'Galbetia_GeM
                    Me.lblProdType.Visible = False
                    Me.cboProductType.Visible = False
                    Me.btnAddProdType.Visible = False
                    Me.btnRefreshProdType.Visible = False
                    Me.lblSearchCombo.Visible = False
                    Me.cboSearchCombo.Visible = False
                    Me.cboSearchValue.Visible = False
                    Me.lblProdUnit.Visible = False
                    Me.txtProdUnit.Visible = False
                    'change the design
                    Me.Label7.Location = New Point(19, 18)
                    Me.txtSProductName.Location = New Point(105, 15)
                    Me.lblSearchText.Location = New Point(19, 48)
                    Me.cboSearchText.Location = New Point(105, 44)
                    Me.txtSearchValue.Location = New Point(246, 45)
                    Me.btnSearch.Location = New Point(332, 95)
                    Me.btnSearchAll.Location = New Point(22, 95)
                    Me.lblHSNcode.Visible = False
                    Me.txtHSNCode.Visible = False
                    Me.lblProductCode.Location = New Point(42, 63)
                    Me.txtProCode.Location = New Point(165, 59)
                    Me.lblPrice.Location = New Point(42, 94)
                    Me.txtProdPrice.Location = New Point(165, 89)
                    Me.lblProDescription.Location = New Point(42, 121)
                    Me.txtProDescription.Location = New Point(165, 118)
                    Me.chkIsActive.Location = New Point(42, 219)


                ' Edition 5 keeps every control and the designer positions.
                Case 5
            End Select
            'trial
            If modLogin.lg_LicenseType = 1 Then
                If (modLogin.lg_Edition = 1) Then
                    'Galbetia QT - Free
                    Me.lblProTrial.Visible = False
                Else
                    Me.lblProTrial.Visible = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "Search procedure"
    ''' <summary>
    ''' Binds whatever rows the given SQL returns. If the query fails, the message is shown and the
    ''' grid keeps its previous data.
    ''' </summary>
    Private Sub wp_FillSearchData(ByVal ls_SQL)
        Try
            Dim DtsearchData As DataTable
            DtsearchData = clsDataStore.Access.FillStatement(ls_SQL)
            grdProduct.DataSource = DtsearchData
            ' No row is selected after a search, so the details are not loaded from the first
            ' result.
            grdProduct.ClearSelection()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region

#Region " Check Rights on Load"
    'Validate access rights on Product
    Private Sub wp_CheckRightsOnLoad()
        Try
            'Since the System Administration can set Access rights on usrParent to usrChild and from usrChild to forms
            'It is not compulsory to assign access right on each form 
            '31-Jul-06 Change specific for standard release
            'At customer site only 1 user i.e. System Administrator would be logged in.
            'Assign all Access rights to System Administrator 
            'System Administrator will have a user ID(gl_ProfileID)  equals to -1
            'Return if this user ID is equal to -1 - System Administrator
            If (ObjectForm.gl_ProfileID <> -1) Then
                ' bw_Add, bw_Modify and bw_Delete are read straight after this call for module 4.
                ' This call must run before the checks below and before wp_CheckRightsOnGridClick.
                modLogin.wf_CheckModuleRights(4, bw_Add, bw_Modify, bw_Delete)
                'If user doesn't have Add Rights then disable New button/menu
                'Otherwise enable it i.e. user can add the Product.
                If bw_Add = False Then
                    btnNew.Enabled = False
                    btnSave.Enabled = False
                ElseIf bw_Add = True Then
                    btnNew.Enabled = True
                    btnSave.Enabled = True
                End If
                'Disable save button if useris not having any add/modify rights
                If bw_Modify = False And bw_Add = False Then
                    btnSave.Enabled = False
                ElseIf bw_Modify = True And bw_Add = True Then
                    btnSave.Enabled = True
                End If
                'If user doesn't have Delete Rights then disable Delete button/menu
                'Otherwise enable it 
                If bw_Delete = False Then
                    btnDelete.Enabled = False
                ElseIf bw_Delete = True Then
                    btnDelete.Enabled = True
                End If
                ' Adding a product type is allowed only when the Parameter menu of the main window
                ' is enabled for this user.
                Me.btnAddProdType.Enabled = BasCommon.ow_Main.utmMenu.Tools("mnuParameter").SharedProps.Enabled
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region

#Region "Check Rights on Grid Click"
    'Validate access rights on Product
    Private Sub wp_CheckRightsOnGridClick()
        Try
            'Since the System Administration can set Access rights on usrParent to usrChild and from usrChild to forms
            'It is not compulsory to assign access right on each form 
            '31-Jul-06 Change specific for standard release
            'At customer site only 1 user i.e. System Administrator would be logged in.
            'Assign all Access rights to System Administrator 
            'System Administrator will have a user ID(gl_ProfileID) equals to -1
            'Return if this user ID is equal to -1 - System Administrator
            If ObjectForm.gl_ProfileID <> -1 Then
                'Check whether the user has modify right or not
                'If user doesn't have modify right then disable Save button
                If bw_Modify = True Then
                    btnSave.Enabled = True
                ElseIf bw_Modify = False Then
                    btnSave.Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region

#Region "Check Duplicate Data before add"
    ''' <summary>
    ''' Returns True only when no other product has this name. On any error it exits without
    ''' assigning, so it returns the Boolean default False and the name is treated as a duplicate.
    ''' </summary>
    Private Function wf_CheckDuplicate() As Boolean
        Dim ls_sql As String
        Dim bln_RecordFound As Integer
        Dim ClsBuilder As New ClsConditionBuilder
        Try
            ls_sql = "SELECT COUNT(*) FROM Product"
            ClsBuilder.BaseQuery = ls_sql

            ClsBuilder.Add("prodName", _
                                   ClsConditionBuilder.ComparisionOperator.Equals, _
                                   ClsConditionBuilder.DataType.StringType, _
                                   Me.txtProName.Text, Nothing, True)

            ' Excludes the product being edited, so saving a record under its own unchanged name
            ' does not count it as a duplicate.
            ClsBuilder.Add("prodID", _
                                 ClsConditionBuilder.ComparisionOperator.NotEquals, _
                                 ClsConditionBuilder.DataType.NumericType, _
                                 wl_ProdID, Nothing, True)

            ls_sql = ClsBuilder.GetQuery()
            bln_RecordFound = clsDataStore.Access.GetSingleValue(ls_sql)
            If bln_RecordFound > 0 Then
                wf_CheckDuplicate = False
                Exit Function
            Else
                wf_CheckDuplicate = True
                Exit Function
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Exit Function
        Finally
            ls_sql = Nothing
            ClsBuilder = Nothing
            bln_RecordFound = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Returns the number of other products with this name, where non-zero means duplicate. This is
    ''' the opposite sense to wf_CheckDuplicate. On an error it returns the Long default 0, so a
    ''' failed check reads as no duplicate.
    ''' </summary>
    Private Function wf_DuplicateName() As Long
        Dim ls_SQL As String
        Dim ll_Name As Long
        Try
            ' Single quotes are doubled so the name stays inside the SQL literal. For example,
            ' Men's Kit is sent as 'Men''s Kit'.
            ls_SQL = "SELECT COUNT(1) FROM Product WHERE prodName  ='" & Me.txtProName.Text.Replace("'", "''") & "'And ProdID <> " & wl_ProdID
            ll_Name = clsDataStore.Access.GetSingleValue(ls_SQL)
            wf_DuplicateName = ll_Name
            Exit Function
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
            Exit Function
        Finally
            ls_SQL = Nothing
        End Try
    End Function
#End Region

#Region "Set Back COLOR"
    'Set background color
    Private Sub wp_SetBackColor()
        Try
            Me.BackColor = gc_BackColor
            Me.TlStrip.BackColor = gc_BackColor
            Me.UltraSearch.HeaderCollapsedAppearance.BackColor = gc_BackColor
            Me.UltraSearch.HeaderCollapsedAppearance.BackColor2 = Color.White
            Me.UltraSearch.HeaderExpandedAppearance.BackColor = gc_BackColor
            Me.UltraSearch.HeaderExpandedAppearance.BackColor2 = Color.White
            Me.UltraSearch.ContentAreaAppearance.BackColor = gc_BackColor
            Me.UltraSearch.ContentAreaAppearance.BackColor2 = Color.White
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Holds the point inside the search panel where the left button went down. The move handler
    ''' uses it as the drag offset.
    ''' </summary>
    Dim ll_mloc As Point = New Point
    Dim wb_Reload_Type As Boolean = False

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Set after InitializeComponent because TlStrip exists only once the designer code has
        ' run.
        Me.TlStrip.Renderer = New ClsToolbarRenderer
    End Sub

    Private Sub btnShowSearch_Click(sender As Object, e As EventArgs) Handles btnShowSearch.Click
        ''
        'Sub will only display or hide search panel
        ''
        Try
            Call wp_ShowSearch()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub wp_ShowSearch()
        Try
            If UltraSearch.Visible = False Then
                UltraSearch.Visible = True
                UltraSearch.Expanded = True
                ' The panel opens 600 pixels left of the toolbar's right edge and 10 below its
                ' top. For example, a toolbar ending at x 1000 puts the panel at x 400.
                UltraSearch.Location = New Point(Me.TlStrip.Right - 600, Me.TlStrip.Top + 10)
                Me.txtSProductName.Focus()
            Else
                UltraSearch.Visible = False
                ' Hiding the panel returns focus to the product name so editing can continue.
                Me.txtProName.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub UltraSearch_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles UltraSearch.MouseDown
        'event will store the mouse location where user had pressed the left button
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                'IF user press left mouse button then stores the mouse location
                ll_mloc = e.Location
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub

    Private Sub UltraSearch_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles UltraSearch.MouseMove
        ''
        'Event will move the Group box on mouse move
        ''
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                ' e.Location is relative to the panel, and the panel moves with the mouse, so the
                ' difference is the movement since the button went down. For example, grabbed at
                ' (20,10) and now at (25,13), the panel moves by (5,3) and the grab point stays
                ' under the cursor.
                UltraSearch.Location += (e.Location - ll_mloc)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    Private Sub cboSearchText_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSearchText.SelectionChangeCommitted
        ''
        'This cbo contains ProductName , Description , ProductCode and Inactive
        'If User selects Inactive then disable the search text box
        ''
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Value 0 is the Inactive choice. It searches by flag only, so the text box is cleared
            ' and disabled so that stale text is not used.
            Select Case Me.cboSearchText.SelectedValue
                Case 0
                    'user select inactive then disable text box and clear the values
                    'If someone selects inactive it shows product is not active. So
                    'nothing to search for. Disable text box.
                    Me.txtSearchValue.Enabled = False
                    Me.txtSearchValue.BackColor = Color.WhiteSmoke
                    Me.txtSearchValue.Text = ""

                    'user select Productname, Description or ProductCode then enable the textbox
                Case Else
                    Me.txtSearchValue.Enabled = True
                    Me.txtSearchValue.BackColor = Color.White
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub btnAddProdType_Click(sender As Object, e As EventArgs) Handles btnAddProdType.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            'Function will open the parameter form to add Product Type
            If IsNothing(ObjectForm.ObjFrmParameter) Then
                ObjectForm.ObjFrmParameter = New frmParameter
                ObjectForm.ObjFrmParameter.MdiParent = BasCommon.ow_Main
                ObjectForm.ObjFrmParameter.Show()
                ObjectForm.ObjFrmParameter.cboParaType.SelectedValue = modLogin.eUsrParent.ProductType
                ObjectForm.ObjFrmParameter.TxtParameterName.Focus()
            Else
                ObjectForm.ObjFrmParameter.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnRefreshProdType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefreshProdType.Click
        'Function will reload the Product Type data with the new entries.
        Me.Cursor = Cursors.WaitCursor
        Try
            Call wp_FillCombo_ProductType()
            'cbo open dropdown will call the function again, instead of having to click 2 times on refresh it will open the dropdown automatically
            Me.cboProductType.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub wp_FillCombo_ProductType()
        ''
        'Functaion will fill the Product Type in the combo
        ''
        Dim ls_SQL As String
        Me.Cursor = Cursors.WaitCursor
        Try
            'Get the ProductType
            ls_SQL = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & modLogin.eUsrParent.ProductType & _
                    " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & "  ORDER BY usrcName"
            Me.cboProductType.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            Me.cboProductType.ValueMember = "usrcID"
            Me.cboProductType.DisplayMember = "usrcName"
            ' Binding a DataSource selects the first row, so the selection is cleared afterwards
            ' to leave the type empty until the user picks one. This must stay after the
            ' DataSource assignment.
            Me.cboProductType.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub cboSearchCombo_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSearchCombo.SelectionChangeCommitted
        Me.Cursor = Cursors.WaitCursor
        Try
            'This function is disable the search value combo if user selects FinalProduct,Inactive and NotAvailable check box
            'IF user selects ProductType then fill the Search Value combo with ProductType
            Select Case Me.cboSearchCombo.SelectedValue
                Case 0
                    'User select Finalproduct, Inactive or NotAvailable check box then disable the cbo
                    Me.cboSearchValue.Enabled = False
                    ' Clearing the selection ensures that a value chosen earlier is not applied
                    ' when the combo is disabled.
                    Me.cboSearchValue.SelectedIndex = -1
                Case Else
                    Me.cboSearchValue.Enabled = True
            End Select
            ' Only value 1 reloads the value list. Other non-zero choices enable the combo but
            ' leave whatever list it already holds.
            Select Case Me.cboSearchCombo.SelectedValue
                Case Is = 1
                    'Fill the cbo with Product Type
                    Call wp_fillSearch_Type()

            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub wp_fillSearch_Type()
        ''
        ' This function fill data into Search value combo with Product type 
        ''
        Dim ls_SQL As String
        Me.Cursor = Cursors.WaitCursor
        Try
            ls_SQL = "SELECT usrcID,usrcName FROM usrChild WHERE usrpID= " & modLogin.eUsrParent.ProductType & _
                    " AND usrcIsActive = " & ClsValueParser.BooleanValue(True) & "  ORDER BY usrcName"
            Me.cboSearchValue.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            Me.cboSearchValue.ValueMember = "usrcID"
            Me.cboSearchValue.DisplayMember = "usrcName"
            ' Same as the type combo: nothing is preselected after binding.
            Me.cboSearchValue.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub btnSearchClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearchClose.Click
        'Event will hide the search panel
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The panel is only hidden, so its search inputs keep their values for the next time
            ' it is shown.
            Me.UltraSearch.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
End Class
