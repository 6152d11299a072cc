' Adds the lead details form's properties, its detail buttons and the context menus for its
' follow-up, attachment, FTP and quotation grids. Each change button passes the current enquiry
' ID, wl_enqID, to a modal dialog and then copies the dialog's chosen value back into this form's
' text box. The menu buttons and right-clicks on the grids open the matching context menu. When
' pClosureViewDetails is True, right-clicks hide the menus instead. Every handler catches its own
' exceptions and shows them in a message box, and most switch to the wait cursor and restore it
' after the Try block.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinChart
Imports Microsoft.Office.Interop
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinToolbars

Partial Public Class frmLeadDetails
	Inherits System.Windows.Forms.Form

#Region "Variables "

#End Region

#Region "Property "

	Public Property pCallingFrm() As String
		Get
			Return ls_callingfrm
		End Get
		Set(ByVal Value As String)
			ls_callingfrm = Value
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
	''' <summary>
	''' When this flag is True, the four grid MouseDown handlers hide their context menus instead of
	''' showing them on a right-click, so the menus stay closed in closure-view mode.
	''' </summary>
	Public Property pClosureViewDetails() As Boolean
		Get
			Return wb_ClosureViewDetails
		End Get
		Set(ByVal Value As Boolean)
			wb_ClosureViewDetails = Value
		End Set
	End Property

#End Region

	Private Sub chkShowNextDetail_CheckedChanged( _
		ByVal sender As System.Object, _
		ByVal e As System.EventArgs _
	) Handles chkShowNextDetail.CheckedChanged
		Try
			' Checked shows the next-follow-up date, time, remarks and employee columns and
			' narrows column 7 to 425. Unchecked hides those columns and widens column 7 to 1025
			' so it takes up the freed space. The last assignment to fupNextRemarks decides its
			' final visibility.
			If chkShowNextDetail.Checked = True Then
				With grdFollowUp
					.Columns("fupNextDate").Visible = True
					.Columns("fupNextTime").Visible = True
					.Columns("fupNextRemarks").Visible = False
					.Columns("empName").Visible = True
					.Columns("fupNextRemarks").Visible = True
					.Columns(7).Width = 425
				End With
			Else
				With grdFollowUp
					.Columns("fupNextDate").Visible = False
					.Columns("fupNextTime").Visible = False
					.Columns("fupNextRemarks").Visible = False
					.Columns("empName").Visible = False
					.Columns("fupNextRemarks").Visible = False
					.Columns(7).Width = 1025
				End With
			End If
		Catch ex As Exception
			' The exception is shown to the user and not rethrown, so a missing column name stops
			' the toggle partway but leaves the form open.
			MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
		End Try
	End Sub

	Private Sub picCustomer_Click( _
		ByVal sender As Object, _
		ByVal e As System.EventArgs _
	) Handles picCustomer.Click
		' Because the Catch handles any exception, the cursor reset after End Try runs on both the
		' success and the error path.
		Me.Cursor = Cursors.WaitCursor
		Try
			' The Tag is appended after a line break. If the Tag is empty or Nothing, the message
			' shows only the heading line.
			MsgBox("This lead is linked to customer" & vbNewLine & picCustomer.Tag, MsgBoxStyle.Information, "QuotationTracker")
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
		End Try
		Me.Cursor = Cursors.Arrow
	End Sub

	Private Sub btnEnquiryType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnquiryType.Click
		Me.Cursor = Cursors.WaitCursor
		Try
			Dim showEnquiryType As New frmChangeEnquiryType

			' EnquiryID must be set before ShowDialog so the dialog works on this lead.
			showEnquiryType.EnquiryID = wl_enqID
			showEnquiryType.ShowDialog()
			' The dialog result is not checked, so the text box takes whatever TypeName holds when
			' the dialog closes.
			txtEnqType.Text = showEnquiryType.TypeName
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
		End Try
		Me.Cursor = Cursors.Arrow
	End Sub

	Private Sub btnPriority_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPriority.Click
		Me.Cursor = Cursors.WaitCursor
		Try
			Dim showPriority As New frmPriority

			showPriority.EnquiryID = wl_enqID
			showPriority.ShowDialog()
			txtPriority.Text = showPriority.PriorityName
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
		End Try
		Me.Cursor = Cursors.Arrow
	End Sub

	Private Sub btnEnqStage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnqStage.Click
		Me.Cursor = Cursors.WaitCursor
		Try
			Dim showLeadStage As New frmLeadStage

			showLeadStage.EnquiryID = wl_enqID
			showLeadStage.ShowDialog()
			txtEnqStage.Text = showLeadStage.StageName
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
		End Try
		Me.Cursor = Cursors.Arrow
	End Sub

	Private Sub btnTentClosureDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTentClosureDate.Click
		Me.Cursor = Cursors.WaitCursor
		Try
			Dim showClosureDate As New frmChangeClosureDate

			showClosureDate.EnquiryID = wl_enqID
			' CDate throws if the lead date text is not a valid date. Control then goes to the
			' Catch, and the dialog is never shown.
			showClosureDate.pLeadDate = CDate(txtEnqDate.Text)
			showClosureDate.ShowDialog()
			' ClosureDate is copied into the text box after the modal dialog returns, whichever
			' way it was closed.
			TxtTentClosureDate.Text = showClosureDate.ClosureDate
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
		End Try
		Me.Cursor = Cursors.Arrow
	End Sub

	Private Sub btnmnuFupDetails_Click( _
	ByVal sender As System.Object, _
	ByVal e As System.EventArgs _
	) Handles btnmnuFupDetails.Click
		Me.Cursor = Cursors.WaitCursor
		Try
			' The menu opens at offset (10, 15) in the button's own client coordinates, just
			' inside its top-left corner. The attachment, FTP and quotation menu buttons below use
			' the same offset.
			ContextMenuFollowupDetail.Show(btnmnuFupDetails, 10, 15)
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
		End Try
		Me.Cursor = Cursors.Arrow
	End Sub

	Private Sub btnmnuFupAttachment_Click( _
	ByVal sender As System.Object, _
	ByVal e As System.EventArgs _
	) Handles btnmnuFupAttachment.Click
		Me.Cursor = Cursors.WaitCursor
		Try
			ContextMenuAttachment.Show(btnmnuFupAttachment, 10, 15)
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
		End Try
		Me.Cursor = Cursors.Arrow
	End Sub

	Private Sub btnmnuCmsAttachemntS_Click( _
	ByVal sender As System.Object, _
	ByVal e As System.EventArgs _
	) Handles btnmnuCmsAttachemntS.Click
		Me.Cursor = Cursors.WaitCursor
		Try
			cmsFTP.Show(btnmnuCmsAttachemntS, 10, 15)
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
		End Try
		Me.Cursor = Cursors.Arrow
	End Sub

	Private Sub btnmnuQuotation_Click( _
	ByVal sender As System.Object, _
	ByVal e As System.EventArgs _
	) Handles btnmnuQuotation.Click
		Me.Cursor = Cursors.WaitCursor
		Try
			cmsQuotation.Show(btnmnuQuotation, 10, 15)
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
		End Try
		Me.Cursor = Cursors.Arrow
	End Sub

	Private Sub grdFollowUp_MouseDown( _
	ByVal sender As System.Object, _
	ByVal e As System.Windows.Forms.MouseEventArgs _
	) Handles grdFollowUp.MouseDown
		Dim menuPoint As New Point
		Me.Cursor = Cursors.WaitCursor
		Try
			' In closure-view mode, any mouse button only hides the menu. Otherwise only a
			' right-click opens it.
			If pClosureViewDetails = True Then
				ContextMenuFollowupDetail.Visible = False
			Else
				If e.Button = Windows.Forms.MouseButtons.Right Then
					' e.X and e.Y are already in the grid's client coordinates, which is what
					' Show(control, point) expects, so the menu appears at the click point.
					menuPoint.X = e.X
					menuPoint.Y = e.Y
					ContextMenuFollowupDetail.Show(grdFollowUp, menuPoint)
					menuPoint = Nothing
				End If
			End If
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
		End Try
		Me.Cursor = Cursors.Arrow
	End Sub

	Private Sub grdAttachment_MouseDown( _
	ByVal sender As System.Object, _
	ByVal e As System.Windows.Forms.MouseEventArgs _
	) Handles grdAttachment.MouseDown
		Dim menuPoint As New Point
		Me.Cursor = Cursors.WaitCursor
		Try
			If pClosureViewDetails = True Then
				ContextMenuAttachment.Visible = False
			Else
				If e.Button = Windows.Forms.MouseButtons.Right Then
					menuPoint.X = e.X
					menuPoint.Y = e.Y
					ContextMenuAttachment.Show(grdAttachment, menuPoint)
					menuPoint = Nothing
				End If
			End If
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
		End Try
		Me.Cursor = Cursors.Arrow
	End Sub

	Private Sub grdFTP_MouseDown( _
	ByVal sender As System.Object, _
	ByVal e As System.Windows.Forms.MouseEventArgs _
	) Handles grdFTP.MouseDown
		Dim menuPoint As New Point
		Me.Cursor = Cursors.WaitCursor
		Try
			' Same closure-view rule as the follow-up grid, applied to the FTP menu.
			If pClosureViewDetails = True Then
				cmsFTP.Visible = False
			Else
				If e.Button = Windows.Forms.MouseButtons.Right Then
					menuPoint.X = e.X
					menuPoint.Y = e.Y
					cmsFTP.Show(grdFTP, menuPoint)
					menuPoint = Nothing
				End If
			End If
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
		End Try
		Me.Cursor = Cursors.Arrow
	End Sub

	Private Sub grdQuotation_MouseDown( _
	ByVal sender As System.Object, _
	ByVal e As System.Windows.Forms.MouseEventArgs _
	) Handles grdQuotation.MouseDown
		Dim menuPoint As New Point
		Me.Cursor = Cursors.WaitCursor
		Try
			' Same closure-view rule, applied to the quotation menu.
			If pClosureViewDetails = True Then
				cmsQuotation.Visible = False
			Else
				If e.Button = Windows.Forms.MouseButtons.Right Then
					menuPoint.X = e.X
					menuPoint.Y = e.Y
					cmsQuotation.Show(grdQuotation, menuPoint)
					menuPoint = Nothing
				End If
			End If
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
		End Try
		Me.Cursor = Cursors.Arrow
	End Sub

	Private Sub grdAttachment_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdAttachment.DoubleClick
		Try
			' This guard avoids calling the viewer on an empty grid. wp_ViewAttachFile repeats the
			' check and warns the user if no rows exist.
			If grdAttachment.Rows.Count > 0 Then
				wp_ViewAttachFile()
			End If
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
		End Try
	End Sub

	Private Sub grdQuotation_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdQuotation.CellClick
		Try
			If grdQuotation.RowCount > 0 Then
				' The value in column 0 of the current row is stored in wl_QhID. CurrentRow is
				' used instead of e.RowIndex, so a click on a header cell re-reads the row that
				' was already current. A DBNull in that cell makes CLng throw, and the error is
				' shown in a message box.
				wl_QhID = CLng(grdQuotation.Item(0, grdQuotation.CurrentRow.Index).Value)
			End If
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
		End Try
	End Sub

	''' <summary>
	''' Looks up the file name in the eaFileName column of the selected attachment row. It then asks
	''' wo_cpAttachment to open that file under the Lead module for the current enquiry.
	''' </summary>
	Private Sub wp_ViewAttachFile()
		Me.Cursor = Cursors.WaitCursor
		Try
			If grdAttachment.RowCount = 0 Then
				MsgBox(" Please Select File to View.", MsgBoxStyle.Exclamation, "QuotationTracker")
				' Exit Try jumps past End Try, so the cursor is still reset to the arrow.
				Exit Try
			End If
			Dim ls_FileName As String = CStr(grdAttachment.CurrentRow.Cells("eaFileName").Value)
			wo_cpAttachment.ViewFile(clsControlPanel.Attachment.eAttachmentModule.Lead, wl_enqID, ls_FileName)
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
		End Try
		Me.Cursor = Cursors.Arrow
	End Sub

	Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
		Try
			wp_Close()
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
		End Try
	End Sub

	''' <summary>
	''' btnClose_Click calls this. Exceptions raised during Close are shown here, so the caller's
	''' Catch sees only errors from the message box itself.
	''' </summary>
	Private Sub wp_Close()
		Try
			Me.Close()
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
		End Try
	End Sub

End Class
