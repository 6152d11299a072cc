Partial Class frmDash_Org
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()

        Dim Tab26 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Tab21 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Tab27 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Tab22 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Tab20 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Tab28 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ScrollBarLook37 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Tab26.Key = "tbQuotations"
        Tab26.TabPage = Me.UltraTabPageControl2
        Tab26.Text = "Quotations"
        Tab21.Key = "tbProducts"
        Tab21.TabPage = Me.UltraTabPageControl6
        Tab21.Text = "Products"
        Tab27.Key = "tbEmployee"
        Tab27.TabPage = Me.UltraTabPageControl3
        Tab27.Text = "Employee"
        Tab22.Key = "tbTeams"
        Tab22.TabPage = Me.UltraTabPageControl1
        Tab22.Text = "Teams"
        Tab20.Key = "tbClosure"
        Tab20.TabPage = Me.UltraTabPageControl5
        Tab20.Text = "Closure"
        Tab28.Key = "tbOverview"
        Tab28.TabPage = Me.UltraTabPageControl4
        Tab28.Text = "Overview"
        Me.utcTeamDashboard.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {Tab26, Tab21, Tab27, Tab22, Tab20, Tab28})
        Me.utcTeamDashboard.TextOrientation = Infragistics.Win.UltraWinTabs.TextOrientation.VerticalLeftFacing
        Me.utcTeamDashboard.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(1231, 670)
        '
        'grdTopPerformerTeam
        '
        Me.grdTopPerformerTeam.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance37.BackColor = System.Drawing.Color.WhiteSmoke
        Appearance37.BorderAlpha = Infragistics.Win.Alpha.Transparent
        Appearance37.BorderColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.grdTopPerformerTeam.DisplayLayout.Appearance = Appearance37
        Me.grdTopPerformerTeam.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        Me.grdTopPerformerTeam.DisplayLayout.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.grdTopPerformerTeam.DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.[False]
        Me.grdTopPerformerTeam.DisplayLayout.CellHottrackInvalidationStyle = Infragistics.Win.UltraWinGrid.CellHottrackInvalidationStyle.DisplayLayout
        Appearance38.BackColor = System.Drawing.SystemColors.ActiveBorder
        Appearance38.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance38.BackGradientStyle = Infragistics.Win.GradientStyle.[Default]
        Appearance38.BorderColor = System.Drawing.SystemColors.Window
        Me.grdTopPerformerTeam.DisplayLayout.GroupByBox.Appearance = Appearance38
        Appearance39.ForeColor = System.Drawing.SystemColors.GrayText
        Me.grdTopPerformerTeam.DisplayLayout.GroupByBox.BandLabelAppearance = Appearance39
        Me.grdTopPerformerTeam.DisplayLayout.GroupByBox.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Appearance16.BackColor = System.Drawing.SystemColors.ControlLightLight
        Appearance16.BackColor2 = System.Drawing.SystemColors.Control
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance16.ForeColor = System.Drawing.SystemColors.GrayText
        Me.grdTopPerformerTeam.DisplayLayout.GroupByBox.PromptAppearance = Appearance16
        Me.grdTopPerformerTeam.DisplayLayout.MaxColScrollRegions = 1
        Me.grdTopPerformerTeam.DisplayLayout.MaxRowScrollRegions = 1
        Appearance17.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance17.ForeColor = System.Drawing.Color.White
        Me.grdTopPerformerTeam.DisplayLayout.Override.ActiveCellAppearance = Appearance17
        Me.grdTopPerformerTeam.DisplayLayout.Override.BorderStyleCell = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.grdTopPerformerTeam.DisplayLayout.Override.BorderStyleRow = Infragistics.Win.UIElementBorderStyle.Dotted
        Appearance18.BackColor = System.Drawing.SystemColors.Window
        Me.grdTopPerformerTeam.DisplayLayout.Override.CardAreaAppearance = Appearance18
        Appearance19.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Appearance19.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Me.grdTopPerformerTeam.DisplayLayout.Override.CellAppearance = Appearance19
        Me.grdTopPerformerTeam.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.EditAndSelectText
        Me.grdTopPerformerTeam.DisplayLayout.Override.CellPadding = 0
        Appearance27.BackColor = System.Drawing.SystemColors.Control
        Appearance27.BackColor2 = System.Drawing.SystemColors.ControlDark
        Appearance27.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance27.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance27.BorderColor = System.Drawing.SystemColors.Window
        Me.grdTopPerformerTeam.DisplayLayout.Override.GroupByRowAppearance = Appearance27
        Appearance31.TextHAlignAsString = "Left"
        Me.grdTopPerformerTeam.DisplayLayout.Override.HeaderAppearance = Appearance31
        Me.grdTopPerformerTeam.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.grdTopPerformerTeam.DisplayLayout.Override.HeaderStyle = Infragistics.Win.HeaderStyle.WindowsXPCommand
        Me.grdTopPerformerTeam.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Appearance40.BackColor = System.Drawing.SystemColors.ControlLight
        Me.grdTopPerformerTeam.DisplayLayout.Override.TemplateAddRowAppearance = Appearance40
        Appearance41.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer))
        ScrollBarLook37.ButtonAppearance = Appearance41
        Appearance42.BackColor = System.Drawing.Color.Gainsboro
        ScrollBarLook37.ThumbAppearance = Appearance42
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ScrollBarLook37.TrackAppearance = Appearance6
        Me.grdTopPerformerTeam.DisplayLayout.ScrollBarLook = ScrollBarLook37
        Me.grdTopPerformerTeam.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.grdTopPerformerTeam.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.grdTopPerformerTeam.DisplayLayout.ViewStyleBand = Infragistics.Win.UltraWinGrid.ViewStyleBand.OutlookGroupBy
        Me.grdTopPerformerTeam.Location = New System.Drawing.Point(36, 74)
        Me.grdTopPerformerTeam.Name = "grdTopPerformerTeam"
        Me.grdTopPerformerTeam.Size = New System.Drawing.Size(410, 468)
        Me.grdTopPerformerTeam.TabIndex = 721
        Me.grdTopPerformerTeam.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.grdTopPerformerTeam.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.Panel1.Location = New System.Drawing.Point(1, 55)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(472, 1)
        Me.Panel1.TabIndex = 747
        '
        'pnlTitleSub2
        '
        Me.pnlTitleSub2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlTitleSub2.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.pnlTitleSub2.Controls.Add(Me.lblTopPerformerTeam)
        Me.pnlTitleSub2.Location = New System.Drawing.Point(2, 2)
        Me.pnlTitleSub2.Name = "pnlTitleSub2"
        Me.pnlTitleSub2.Size = New System.Drawing.Size(471, 51)
        Me.pnlTitleSub2.TabIndex = 759
        '
        'lblTopPerformerTeam
        '
        Me.lblTopPerformerTeam.AutoSize = True
        Me.lblTopPerformerTeam.BackColor = System.Drawing.Color.Transparent
        Me.lblTopPerformerTeam.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblTopPerformerTeam.ForeColor = System.Drawing.Color.Black
        Me.lblTopPerformerTeam.Location = New System.Drawing.Point(37, 18)
        Me.lblTopPerformerTeam.Name = "lblTopPerformerTeam"
        Me.lblTopPerformerTeam.Size = New System.Drawing.Size(44, 17)
        Me.lblTopPerformerTeam.TabIndex = 0
        Me.lblTopPerformerTeam.Text = "Team"
        '
        'frmDash_Org
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(18, Byte), Integer), CType(CType(18, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1352, 783)
        Me.Controls.Add(Me.picMyDash)
        Me.Controls.Add(Me.utcTeamDashboard)
        Me.Controls.Add(Me.lbltitle)
        Me.Controls.Add(Me.btnDashExit)
        Me.Controls.Add(Me.lblCurrMonth)
        Me.Controls.Add(Me.picRefresh)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmDash_Org"
        Me.ShowInTaskbar = False
        Me.Text = "Organization Dashboard"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl2.PerformLayout()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox3.ResumeLayout(False)
        Me.UltraGroupBox3.PerformLayout()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        Me.cmsQuotation.ResumeLayout(False)
        CType(Me.ucPieChartQuotation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbSub8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbSub8.ResumeLayout(False)
        Me.ugbSub8.PerformLayout()
        Me.UltraTabPageControl6.ResumeLayout(False)
        Me.UltraTabPageControl6.PerformLayout()
        CType(Me.ucPieChartProducts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.UltraTabPageControl3.PerformLayout()
        CType(Me.ucPieChartEmployee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbEmployee, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbEmployee.ResumeLayout(False)
        Me.pnlTitleSub1.ResumeLayout(False)
        Me.pnlTitleSub1.PerformLayout()
        CType(Me.grdEmployee, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.ugbTeams, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbTeams.ResumeLayout(False)
        CType(Me.grdTeams, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.ucPieChartTeams, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabPageControl5.ResumeLayout(False)
        Me.UltraTabPageControl5.PerformLayout()
        CType(Me.ucPcClosure, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsClosure.ResumeLayout(False)
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        Me.UltraGroupBox2.PerformLayout()
        CType(Me.ugbSub4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbSub4.ResumeLayout(False)
        Me.ugbSub4.PerformLayout()
        CType(Me.ugbSub3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbSub3.ResumeLayout(False)
        Me.ugbSub3.PerformLayout()
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.UltraTabPageControl4.PerformLayout()
        CType(Me.chtOverview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsOverview.ResumeLayout(False)
        Me.cmsEnquiry.ResumeLayout(False)
        CType(Me.picMyDash, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRefresh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.utcTeamDashboard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.utcTeamDashboard.ResumeLayout(False)
        CType(Me.grdTopPerformerTeam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTitleSub2.ResumeLayout(False)
        Me.pnlTitleSub2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
