' Handles the menu and toolbar actions of the MIS report form: clearing the date filter, opening a
' zoom dialog over the grid data, moving and toggling the floating custom-search panel, saving the
' image held by ucMIS as a PNG and opening it, and choosing the employee/team scope shown in the
' report title. The scope lives in the shared fields wl_Title_empID, ws_Title_empName,
' wl_Title_TeamID, ws_Title_TeamName and wb_Title_Employee_ShowNoTeam. wp_set_Title_onLoad seeds
' these fields from CallingFrm and the product edition, and tsptitle_Click lets the user change
' them through a dialog. Each rebuild of the report runs the same fixed order: wp_SetCustomTitle,
' wp_Query, wp_AddTableStyle, wp_CalculatePercentage, wp_SetTitle, then wp_SetFilterTitle.
Partial Public Class frmMyMIS
  Inherits System.Windows.Forms.Form

#Region "SetTitle"
#End Region

#Region "Zoom"
  ''' <summary>
  ''' Unchecks both date pickers and then runs the full refresh sequence, so the report is rebuilt
  ''' with the date pickers cleared.
  ''' </summary>
  Private Sub tsmiAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiAll.Click
    Cursor = Cursors.WaitCursor
    Try
      dtpFromDate.Checked = False
      dtpToDate.Checked = False
      If tvMIS.SelectedNode Is Nothing Then
        ' Exit Try skips the refresh and goes straight to the cursor reset, so the grid keeps its
        ' current contents when no report node is selected.
        MsgBox("Please select the MIS report", MsgBoxStyle.Exclamation, "QuotationTracker") : Exit Try
      End If
      Select Case tvMIS.SelectedNode.Name
        ' These seven percentage reports have no date filter. The pickers were unchecked above, so
        ' they stay unchecked even when the report is rejected here.
        Case enMIS.OwnOver_Avgtime_Percentage, enMIS.OwnOver_Percentage, enMIS.OwnProj_percentage, enMIS.OwnProgress_Percentage, enMIS.EmpOver_Avgtime_Percentage, enMIS.EMPOver_Percentage, enMIS.EmpProj_percentage
          MsgBox("Date Filter option is not available for selected report", MsgBoxStyle.Exclamation, "QuotationTracker") : Exit Try
      End Select
      ' Same call order as after an OK in tsptitle_Click: custom title, query, table style,
      ' percentages, then the two title setters.
      wp_SetCustomTitle()
      wp_Query()
      wp_AddTableStyle()
      wp_CalculatePercentage()
      wp_SetTitle()
      wp_SetFilterTitle()

    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
    Cursor = Cursors.Arrow
  End Sub
  Private Sub tsbZoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbZoom.Click
    Cursor = Cursors.WaitCursor
    Dim ls_columnName As String = ""
    Try
      ' wp_Zoom sets and resets the cursor and catches its own errors, so this outer Try only
      ' covers failures outside it.
      wp_Zoom()
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
    Cursor = Cursors.Arrow
  End Sub
  ''' <summary>
  ''' Hands the grid's current data, the heading text, the selected node name and the PNG export
  ''' permission to a modal frmMISZoom. The report is not queried again.
  ''' </summary>
  Private Sub wp_Zoom()
    Cursor = Cursors.WaitCursor
    Dim ldt_Datasource As DataTable
    Dim ls_LoadByTag As String = ""
    Try
      If tvMIS.SelectedNode Is Nothing Then
        MsgBox("Please select the MIS report", MsgBoxStyle.Exclamation, "QuotationTracker") : Exit Try
      End If
      Select Case tvMIS.SelectedNode.Name
        ' The same seven percentage reports cannot be zoomed; the message reuses the selection
        ' prompt.
        Case enMIS.OwnOver_Avgtime_Percentage, enMIS.OwnOver_Percentage, enMIS.OwnProj_percentage, enMIS.OwnProgress_Percentage, enMIS.EmpOver_Avgtime_Percentage, enMIS.EMPOver_Percentage, enMIS.EmpProj_percentage
          MsgBox("Please select the MIS report", MsgBoxStyle.Exclamation, "QuotationTracker") : Exit Try
      End Select

      ls_LoadByTag = tvMIS.SelectedNode.Name
      ' The grid's DataSource is assigned to a DataTable variable. If it is bound to another type,
      ' the conversion throws and the Catch below shows the message.
      ldt_Datasource = grdMIS.DataSource
      Dim l_frmMISZoom = New frmMISZoom
      ' The zoom window may export to PNG only when this form's own PNG button is enabled.
      l_frmMISZoom.pCanExportToPng = tsbExportToPng.Enabled
      l_frmMISZoom.pTitle = lblHeading.Text
      l_frmMISZoom.pDataTable = ldt_Datasource
      l_frmMISZoom.LoadByTag = ls_LoadByTag
      ' Forms shown with ShowDialog are not disposed when they close, so Dispose is called after
      ' the dialog returns.
      l_frmMISZoom.ShowDialog()
      l_frmMISZoom.Dispose()
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
    Cursor = Cursors.Arrow
  End Sub
#End Region
#Region "Advance Filter"
#Region "tsmibtnAdvanceFilter"

  ''' <summary>
  ''' Stores the grab point in the panel's client coordinates. MouseMove uses it as the drag anchor.
  ''' </summary>
  Private Sub uegbCustomSearch_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles uegbCustomSearch.MouseDown
    Try
      If e.Button = Windows.Forms.MouseButtons.Left Then
        ll_mloc = e.Location
      End If
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub

  Private Sub uegbCustomSearch_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles uegbCustomSearch.MouseMove
    Try
      If e.Button = Windows.Forms.MouseButtons.Left Then
        With uegbCustomSearch
          ' Moves the panel by the pointer's offset from the grab point. For example, grabbed at
          ' (10,5) with the pointer now at (14,8), the panel shifts by (4,3). Because the panel
          ' follows the pointer, the next event measures close to the grab point again, so the
          ' moves do not add up.
          .Location += e.Location - ll_mloc
        End With
      End If
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub

  Private Sub btncusClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncusClose.Click
    Try
      ' Only hides the panel; its expanded state and contents remain for the next time it is
      ' shown.
      uegbCustomSearch.Visible = False
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub

  Private Sub tsmiAdvanceFilter_Click(sender As System.Object, e As System.EventArgs) Handles tsmiAdvanceFilter.Click
    Try
      ' One menu item toggles the panel. Position and expansion are reset only when it becomes
      ' visible.
      uegbCustomSearch.Visible = Not uegbCustomSearch.Visible
      If uegbCustomSearch.Visible Then
        uegbCustomSearch.Expanded = True
        ' Puts the panel 600 px left of the toolstrip's right edge and 10 px below its top. With
        ' tsMIS.Right = 1000 and Top = 0, it lands at (400, 10).
        uegbCustomSearch.Location = New Point(tsMIS.Right - 600, tsMIS.Top + 10)
      End If
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub
  Private Sub tsddbFilter_Click(sender As System.Object, e As System.EventArgs) Handles tsddbFilter.Click
  End Sub
#End Region
#End Region
#Region "Export"
#Region "Export To Png"
  Private Sub tsbExportToPng_Click(sender As System.Object, e As System.EventArgs) Handles tsbExportToPng.Click
    Cursor = Cursors.WaitCursor
    Try
      wp_ExportToPng()
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
    Cursor = Cursors.Arrow
  End Sub
  Private Sub wp_ExportToPng()
    Try
      ' The filter restricts the save dialog to .png files, which matches the ImageFormat used
      ' below.
      sfd_MIS.Filter = "PNG (*.png)|*.png"
      If sfd_MIS.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
        ' Works on a clone so the transparency change does not touch ucMIS.Image, and Using
        ' disposes the copy. If ucMIS has no image, the resulting exception goes to the Catch.
        Using l_bitmap As Bitmap = ucMIS.Image.Clone
        ' Pure white pixels become transparent in the saved file.
        l_bitmap.MakeTransparent(Color.White)
        l_bitmap.Save(sfd_MIS.FileName, System.Drawing.Imaging.ImageFormat.Png)
        End Using
        MsgBox("MIS Save Sucessfully! FileName : - " & sfd_MIS.FileName, MsgBoxStyle.Information, "QuotationTracker")
        ' The file is opened only after it is saved and the confirmation box is dismissed.
        wp_openimage(sfd_MIS.FileName)
      End If
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub
  ''' <summary>
  ''' With UseShellExecute, the path is opened by whatever program the shell associates with the
  ''' file type, and a maximized window is requested.
  ''' </summary>
  Private Sub wp_openimage(ByVal File As String)
    Try
      Dim Proc As New Process
      Dim ProcInfo As New ProcessStartInfo
      ProcInfo.FileName = File
      ProcInfo.UseShellExecute = True
      ProcInfo.WindowStyle = ProcessWindowStyle.Maximized
      Proc.StartInfo = ProcInfo
      Proc.Start()
      ' Disposing the Process object only releases this handle; the program that was started keeps
      ' running.
      Proc.Dispose()
      ProcInfo = Nothing
      GC.Collect()
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
  End Sub
#Region "MouseEnter"
  Private Sub btncusClose_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncusClose.MouseHover
    ' Changes the close button's text colour on hover, and MouseLeave restores black.
    Me.Cursor = Cursors.WaitCursor
    Try
      btncusClose.ForeColor = Color.Firebrick
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
    Me.Cursor = Cursors.Arrow
  End Sub
  Private Sub btncusClose_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncusClose.MouseLeave
    Me.Cursor = Cursors.WaitCursor
    Try
      btncusClose.ForeColor = Color.Black
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
    Me.Cursor = Cursors.Arrow
  End Sub

#End Region
#End Region
#End Region
#Region "Functions"
#Region "SetTitle"
  ''' <summary>
  ''' Seeds the title scope from CallingFrm. The IntegraMIS edition handles five caller names; other
  ''' editions handle only "My" and "Organization". Any other value leaves the fields as they are.
  ''' An ID of -1 stands for all.
  ''' </summary>
  Private Sub wp_set_Title_onLoad()
    Me.Cursor = Cursors.WaitCursor
    Try
      If lg_Edition = clsProduct.enumEdition.IntegraMIS Then
        Select Case CallingFrm
          Case "My"
            wl_Title_empID = gl_EmpID
            ws_Title_empName = gs_EmployeeName
            wb_Title_Employee_ShowNoTeam = gb_Employee_ShowNoTeam
            wl_Title_TeamID = -1    '- All - team
            ws_Title_TeamName = " - ALL - "
          Case "Coordinator"
            ' Order matters: wp_Set_Team_by_EmmployeeID reads wl_Title_empID, which this call has
            ' just set to the coordinator's first employee.
            wp_set_Coordinator_FirstEmployee()
            wp_Set_Team_by_EmmployeeID()
          Case "Team"
            wp_set_Team_FirstTeam()
          Case "Adhoc"
            wp_set_Adhoc_First_TeamOrEmployee()
          Case "Organization"
            ' Organization scope sets both IDs to -1 but leaves the name fields untouched.
            wl_Title_TeamID = -1
            wl_Title_empID = -1
        End Select
      Else
        Select Case CallingFrm
          Case "My"
            wl_Title_empID = gl_EmpID
            ws_Title_empName = gs_EmployeeName
          Case "Organization"
            wl_Title_empID = -1
        End Select
      End If
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
    Me.Cursor = Cursors.Arrow
  End Sub
  ''' <summary>
  ''' Counts the user's active team memberships. Both branches set the team ID to -1, so only the
  ''' label differs: a count of 0 gives " - NO TEAM - ", and any other count gives " - ALL - ".
  ''' </summary>
  Private Sub wp_set_My_FirstTeam()
    Dim ll_result As Long
    Dim ldt_team As New DataTable
    Me.Cursor = Cursors.WaitCursor
    Try
      Dim ls_statement As String = " SELECT Count(t.tID)  from Team t LEFT JOIN TeamEmployee temp ON temp.tID=t.tID " & _
                                    " WHERE temp.empID = " & gl_EmpID & _
                                    " And t.tIsActive = " & ClsValueParser.BooleanValue(True)
      ll_result = clsDataStore.Access.GetSingleValue(ls_statement)
      If ll_result = 0 Then
        wl_Title_TeamID = -1
        ws_Title_TeamName = " - NO TEAM - "
      Else
        wl_Title_TeamID = -1
        ws_Title_TeamName = " - ALL - "
      End If
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
    Me.Cursor = Cursors.Arrow
  End Sub
  Private Sub wp_set_Coordinator_FirstEmployee()
    Dim ldt_employee As New DataTable
    Me.Cursor = Cursors.WaitCursor
    Try
      ' Picks the alphabetically first active employee who is assigned leads and whose coordinator
      ' is the current user.
      Dim ls_statement As String = "SELECT Top 1 empID,empName,empShowNoTeam from Employee WHERE empCoordinator_empID=" & gl_EmpID & _
                                              " AND empIsActive =" & ClsValueParser.BooleanValue(True) & _
                                              " AND empAssignLeads=" & ClsValueParser.BooleanValue(True) & " order by empName "
      ldt_employee = clsDataStore.Access.FillStatement(ls_statement)
      ' When the query returns no rows, Rows(0) throws, the Catch shows the message, and the title
      ' fields keep their previous values.
      wl_Title_empID = ldt_employee.Rows(0).Item("empID")
      ws_Title_empName = ldt_employee.Rows(0).Item("empName")
      wb_Title_Employee_ShowNoTeam = ldt_employee.Rows(0).Item("empShowNoTeam")
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
    Me.Cursor = Cursors.Arrow
  End Sub
  Private Sub wp_set_Team_FirstTeam()
    Dim ldt_Team As New DataTable
    Me.Cursor = Cursors.WaitCursor
    Try
      ' Picks the alphabetically first active team whose empID column matches the current user.
      Dim ls_statement As String = "SELECT Top 1 tID,tName from Team WHERE empID=" & gl_EmpID & _
                                    " AND tIsActive =" & ClsValueParser.BooleanValue(True) & " order by tName "
      ldt_Team = clsDataStore.Access.FillStatement(ls_statement)
      wl_Title_TeamID = ldt_Team.Rows(0).Item("tID")
      ws_Title_TeamName = ldt_Team.Rows(0).Item("tName")
      ' Team scope clears the employee: the ID becomes 0 and the name becomes empty.
      wl_Title_empID = 0
      ws_Title_empName = ""

    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
    Me.Cursor = Cursors.Arrow
  End Sub

  ''' <summary>
  ''' Looks up a team for wl_Title_empID, so the employee must already be set. With no ORDER BY, the
  ''' first row returned wins. With no rows, the team ID becomes 0, not the -1 used elsewhere.
  ''' </summary>
  Private Sub wp_Set_Team_by_EmmployeeID()
    Me.Cursor = Cursors.WaitCursor
    Try
      Dim ldt_Data As New DataTable
      Dim ls_Statement As String = "SELECT t.tID, t.tName " & _
                                    "FROM  (Team AS t LEFT JOIN TeamEmployee AS te ON te.tID = t.tID) LEFT JOIN Employee AS emp ON Te.empID= emp.empID " & _
                                    "WHERE te.empID = " & wl_Title_empID
      ldt_Data = clsDataStore.Access.FillStatement(ls_Statement)
      If ldt_Data.Rows.Count > 0 Then
        wl_Title_TeamID = ldt_Data.Rows(0).Item("tID")
        ws_Title_TeamName = ldt_Data.Rows(0).Item("tName")
      Else
        wl_Title_TeamID = 0
        ws_Title_TeamName = "- NO TEAM -"
      End If
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
    Me.Cursor = Cursors.Arrow
  End Sub
#End Region

  ''' <summary>
  ''' Opens the scope dialog that matches CallingFrm, seeded with the current fields. Only on OK are
  ''' the results copied back and wp_SetIcon run, followed by the refresh sequence. Cancel leaves
  ''' everything unchanged, and each dialog is disposed either way.
  ''' </summary>
  Private Sub tsptitle_Click(sender As System.Object, e As System.EventArgs) Handles tsptitle.Click
    Me.Cursor = Cursors.WaitCursor
    Try
      If lg_Edition = clsProduct.enumEdition.IntegraMIS Then
        Select Case CallingFrm
          Case "My"
            Dim l_frmSetTitleMy As New frmSetTitleMy
            ' In "My" scope only the team can change; the employee stays as set on load.
            l_frmSetTitleMy.pTeamID = wl_Title_TeamID
            l_frmSetTitleMy.pEmpShowNoTeam = wb_Title_Employee_ShowNoTeam
            l_frmSetTitleMy.ShowDialog()
            If l_frmSetTitleMy.pIsOkAction = True Then
              wl_Title_TeamID = l_frmSetTitleMy.pTeamID
              ws_Title_TeamName = l_frmSetTitleMy.pTeamName
              wp_SetIcon()
              wp_SetCustomTitle()
              wp_Query()
              wp_AddTableStyle()
              wp_CalculatePercentage()
              wp_SetTitle()
              wp_SetFilterTitle()

            End If
            l_frmSetTitleMy.Dispose()
            l_frmSetTitleMy = Nothing
          Case "Team"
            Dim l_frmSetTitleTeam As New frmSetTitleTeam
            ' Team scope passes both team and employee in and copies both IDs and names back.
            l_frmSetTitleTeam.pTeamID = wl_Title_TeamID
            l_frmSetTitleTeam.pEmpID = wl_Title_empID
            l_frmSetTitleTeam.ShowDialog()
            If l_frmSetTitleTeam.pIsOkAction = True Then
              wl_Title_TeamID = l_frmSetTitleTeam.pTeamID
              ws_Title_TeamName = l_frmSetTitleTeam.pTeamName
              wl_Title_empID = l_frmSetTitleTeam.pEmpID
              ws_Title_empName = l_frmSetTitleTeam.pEmpName
              wp_SetIcon()
              wp_SetCustomTitle()
              wp_Query()
              wp_AddTableStyle()
              wp_CalculatePercentage()
              wp_SetTitle()
              wp_SetFilterTitle()
            End If
            l_frmSetTitleTeam.Dispose()
            l_frmSetTitleTeam = Nothing
          Case "Coordinator"
            Dim l_frmSetTitleCoordinator As New frmSetTitleCoordinator
            ' Coordinator scope also returns the employee's no-team flag, which a later "My"-style
            ' dialog reads.
            l_frmSetTitleCoordinator.pEmpID = wl_Title_empID
            l_frmSetTitleCoordinator.pTeamID = wl_Title_TeamID
            l_frmSetTitleCoordinator.ShowDialog()
            If l_frmSetTitleCoordinator.pIsOkAction = True Then
              wl_Title_empID = l_frmSetTitleCoordinator.pEmpID
              ws_Title_empName = l_frmSetTitleCoordinator.pEmpName
              wb_Title_Employee_ShowNoTeam = l_frmSetTitleCoordinator.pEmpShowNoTeam
              wl_Title_TeamID = l_frmSetTitleCoordinator.pTeamID
              ws_Title_TeamName = l_frmSetTitleCoordinator.pTeamName
              wp_SetIcon()
              wp_SetCustomTitle()
              wp_Query()
              wp_AddTableStyle()
              wp_CalculatePercentage()
              wp_SetTitle()
              wp_SetFilterTitle()
            End If
            l_frmSetTitleCoordinator.Dispose()
            l_frmSetTitleCoordinator = Nothing
          Case "Adhoc"
            Dim l_frmSetTitleAdhoc As New frmSetTitleAdhoc
            ' Adhoc scope exchanges team and employee like Team scope, but without the no-team
            ' flag.
            l_frmSetTitleAdhoc.pTeamID = wl_Title_TeamID
            l_frmSetTitleAdhoc.pEmpID = wl_Title_empID
            l_frmSetTitleAdhoc.ShowDialog()
            If l_frmSetTitleAdhoc.pIsOkAction = True Then
              wl_Title_empID = l_frmSetTitleAdhoc.pEmpID
              ws_Title_empName = l_frmSetTitleAdhoc.pEmpName
              wl_Title_TeamID = l_frmSetTitleAdhoc.pTeamID
              ws_Title_TeamName = l_frmSetTitleAdhoc.pTeamName
              wp_SetIcon()
              wp_SetCustomTitle()
              wp_Query()
              wp_AddTableStyle()
              wp_CalculatePercentage()
              wp_SetTitle()
              wp_SetFilterTitle()
            End If
            l_frmSetTitleAdhoc.Dispose()
            l_frmSetTitleAdhoc = Nothing
          Case "Organization"
            Dim l_frmSetTitleOrganization As New frmSetTitleOrganization
            ' The Organization dialog returns the employee, the no-team flag and the team.
            l_frmSetTitleOrganization.pTeamID = wl_Title_TeamID
            l_frmSetTitleOrganization.pEmpID = wl_Title_empID
            l_frmSetTitleOrganization.ShowDialog()
            If l_frmSetTitleOrganization.pIsOkAction = True Then
              wl_Title_empID = l_frmSetTitleOrganization.pEmpID
              ws_Title_empName = l_frmSetTitleOrganization.pEmpName
              wb_Title_Employee_ShowNoTeam = l_frmSetTitleOrganization.pEmpShowNoTeam
              wl_Title_TeamID = l_frmSetTitleOrganization.pTeamID
              ws_Title_TeamName = l_frmSetTitleOrganization.pTeamName
              wp_SetIcon()
              wp_SetCustomTitle()
              wp_Query()
              wp_AddTableStyle()
              wp_CalculatePercentage()
              wp_SetTitle()
              wp_SetFilterTitle()
            End If
            l_frmSetTitleOrganization.Dispose()
            l_frmSetTitleOrganization = Nothing
        End Select
      Else
        ' Outside IntegraMIS only "Organization" opens a dialog; for any other caller the click
        ' does nothing.
        Select Case CallingFrm
          Case "Organization"
            Dim l_frmSetTitleOrganization_others As New frmSetTitleOrganization_Others
            ' This dialog works on the employee alone; the team fields are neither passed nor
            ' changed.
            l_frmSetTitleOrganization_others.pEmpID = wl_Title_empID
            l_frmSetTitleOrganization_others.ShowDialog()
            If l_frmSetTitleOrganization_others.pIsOkAction = True Then
              wl_Title_empID = l_frmSetTitleOrganization_others.pEmpID
              ws_Title_empName = l_frmSetTitleOrganization_others.pEmpName
              wp_SetIcon()
              wp_SetCustomTitle()
              wp_Query()
              wp_AddTableStyle()
              wp_CalculatePercentage()
              wp_SetTitle()
              wp_SetFilterTitle()
            End If
            l_frmSetTitleOrganization_others.Dispose()
            l_frmSetTitleOrganization_others = Nothing
        End Select
      End If
    Catch ex As Exception
      MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
    End Try
    Me.Cursor = Cursors.Arrow
  End Sub
#End Region
End Class
