' Configures the reports form around the report picked in the tvReports tree. The selected node's
' numeric Tag decides which date-range and search controls are usable and what caption
' lblCustomTitle shows. The ultragrdReports grid is styled through its Infragistics layout, and
' column hiding is routed to a per-edition method chosen by the lg_Edition value. Each method
' switches to the wait cursor, turns any exception into a critical message box, and then restores
' the arrow cursor, so a caught failure does not leave the wait cursor showing.
Partial Public Class frmReports
    Inherits System.Windows.Forms.Form

#Region " Events & Procedures "

    Private Sub wp_SetControl()

        Cursor = Cursors.WaitCursor

        Try
            Dim llTag As Long

            ' CLng throws when no node is selected (SelectedNode is Nothing) or when the Tag is
            ' not numeric. The Catch below then reports the error, and no control state changes.
            llTag = CLng(tvReports.SelectedNode.Tag)

            Select Case llTag
                ' Tags listed here turn off the date range together with Show, filter and search.
                ' Any other tag, for example 1301, turns them all back on, so the enabled state
                ' always follows the current node rather than the previous one.
                Case 0, 10, 1001, 1002, 1003, 1004, 1005, 1006, 100601, 100602, 1007, 100701, 100702, 1008, 11, 1202, 1104, 1102, 1203, 12, 13, 15, 1503, 14, 1402, 16, 1601
                    lblFromDate.Enabled = False
                    dtpFromDate.Enabled = False
                    lblToDate.Enabled = False
                    dtpToDate.Enabled = False
                    btnDates.Enabled = False
                    btnShow.Enabled = False
                    tsbFilter.Enabled = False
                    btnSearch.Enabled = False
                Case Else
                    lblFromDate.Enabled = True
                    dtpFromDate.Enabled = True
                    lblToDate.Enabled = True
                    dtpToDate.Enabled = True
                    btnDates.Enabled = True
                    btnShow.Enabled = True
                    tsbFilter.Enabled = True
                    btnSearch.Enabled = True
            End Select

            ' Tags that appear in none of the cases below, such as 0, 11 or 15, leave
            ' lblCustomTitle with whatever text the previous selection gave it. For example, tag
            ' 1104 disables the dates and clears the title, whereas tag 15 disables the dates but
            ' keeps the old title.
            Select Case llTag
                Case 1101, 1103, 1701
                    lblCustomTitle.Text = "Lead Date"
                Case 1201
                    lblCustomTitle.Text = "Followup Date"
                Case 1204
                    lblCustomTitle.Text = "Lead attachment Date"
                Case 1205
                    lblCustomTitle.Text = "Lead Followup Date"
                Case 1301, 1302, 1303, 1304
                    lblCustomTitle.Text = "Quotation Date"
                Case 1501
                    lblCustomTitle.Text = "Lead Closure Date"
                Case 1502
                    lblCustomTitle.Text = "Lead Closure Date"
                Case 150301, 150302
                    lblCustomTitle.Text = "Lead Won Date"
                Case 1401
                    lblCustomTitle.Text = "Tentative Closure Date"
                Case 1001, 1002, 1003, 1004, 1005, 1006, 100601, 100602, 1007, 100701, 100702, 1008, 1102, 1104, 1202, 1203, 1402, 16, 1601
                    lblCustomTitle.Text = ""
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        ' This sits after the Try block rather than inside it, so the arrow cursor comes back even
        ' after the error message has been shown.
        Cursor = Cursors.Arrow

    End Sub

    Private Sub wp_SetGridInterface()

        Cursor = Cursors.WaitCursor

        Try
            ' Override settings apply to every band of ultragrdReports, so rows, headers and
            ' group-by rows share one style. DefaultColWidth 150 is the starting width for columns
            ' that have no width of their own.
            With ultragrdReports
                .DisplayLayout.Appearance.BorderColor = Color.Gainsboro
                .DisplayLayout.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.None

                .DisplayLayout.GroupByBox.Appearance.BackColor = Color.White
                .DisplayLayout.GroupByBox.Appearance.BorderColor = Color.FromArgb(224, 224, 224)

                .DisplayLayout.GroupByBox.BandLabelAppearance.BackColor = Color.Silver

                .DisplayLayout.GroupByBox.PromptAppearance.BackColor = Color.White
                .DisplayLayout.GroupByBox.PromptAppearance.BackColor2 = Color.Empty
                .DisplayLayout.GroupByBox.PromptAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
                .DisplayLayout.GroupByBox.PromptAppearance.ForeColor = Color.FromArgb(77, 77, 77)

                ' The selected row gets a dark background, while the active row and selected cells
                ' get the light tint, which keeps the two states visually distinct.
                .DisplayLayout.Override.SelectedRowAppearance.BackColor = Color.FromArgb(90, 90, 90)
                .DisplayLayout.Override.SelectedCellAppearance.BackColor = Color.FromArgb(240, 244, 244)

                .DisplayLayout.Override.ActiveRowAppearance.BackColor = Color.FromArgb(240, 244, 244)
                .DisplayLayout.Override.ActiveRowAppearance.ForeColor = Color.Black

                .DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Solid
                .DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Solid
                .DisplayLayout.Override.BorderStyleHeader = Infragistics.Win.UIElementBorderStyle.Solid

                .DisplayLayout.Override.CellAppearance.BorderColor = Color.FromArgb(224, 224, 224)

                .DisplayLayout.Override.GroupByRowAppearance.BackColor = Color.FromArgb(240, 244, 244)
                .DisplayLayout.Override.GroupByRowAppearance.BackColor2 = Color.Empty
                .DisplayLayout.Override.GroupByRowAppearance.BackGradientAlignment = Infragistics.Win.GradientAlignment.Default
                .DisplayLayout.Override.GroupByRowAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
                .DisplayLayout.Override.GroupByRowAppearance.BorderColor = Color.Silver
                .DisplayLayout.Override.GroupByRowAppearance.ForeColor = Color.FromArgb(77, 77, 77)

                .DisplayLayout.Override.HeaderAppearance.BackColor = Color.White
                .DisplayLayout.Override.HeaderAppearance.BackColor2 = Color.White
                .DisplayLayout.Override.HeaderAppearance.BorderColor = Color.Silver
                .DisplayLayout.Override.HeaderAppearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
                ' Header text is 10 point bold, set against the 9 point row text configured
                ' further down.
                .DisplayLayout.Override.HeaderAppearance.FontData.SizeInPoints = 10
                .DisplayLayout.Override.HeaderAppearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                .DisplayLayout.Override.HeaderAppearance.ForeColor = Color.FromArgb(77, 77, 77)
                .DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsVista

                .DisplayLayout.Override.RowAppearance.BorderColor = Color.FromArgb(224, 224, 224)
                .DisplayLayout.Override.RowAppearance.FontData.SizeInPoints = 9
                .DisplayLayout.Override.RowAppearance.ForeColor = Color.FromArgb(77, 77, 77)
                .DisplayLayout.Override.DefaultColWidth = 150

            End With


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Cursor = Cursors.Arrow

    End Sub

    Private Sub wp_HideGridColumn()

        Cursor = Cursors.WaitCursor

        Try
            Dim lsTag As String

            lsTag = CStr(tvReports.SelectedNode.Tag)

            ' Only edition values 1 to 5 and 7 call a column-hiding method. A value of 6, or any
            ' other value, leaves every column as the grid currently shows it.
            Select Case lg_Edition
                Case 1
                    wp_HideGridColumn_Lite()
                Case 2
                    wp_HideGridColumn_Basic()
                Case 3
                    wp_HideGridColumn_Standard()
                Case 4
                    wp_HideGridColumn_Professional()
                Case 5
                    wp_HideGridColumn_Enterprise()
                Case 7
                    wp_HideGridColumn_Premium()
                CasE Else
                    'nothing
            End Select

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        Cursor = Cursors.Arrow

    End Sub

#End Region

End Class
