' Sets up the enquiry form's grids and exposes a few of its fields through properties. The
' properties only read and write their backing fields, with no checks. wp_AddTableStyles formats
' five grids and wp_AddTableStyleLeadContact formats the lead contact grid. Both set fonts,
' headers, widths and visibility by column position, so each grid must already have columns,
' usually from data binding, up to the highest index touched. Otherwise the indexer throws, a
' message box shows the error, and the rest of the layout is skipped. Some columns appear only for
' certain lg_Edition values.
Partial Public Class frmNewEnquiry
    Inherits System.Windows.Forms.Form

#Region " Properties "

    ''' <summary>
    ''' Passes the value straight through to ls_callingfrm with no validation, so any string,
    ''' including Nothing, is stored and returned unchanged.
    ''' </summary>
    Public Property CallingFrm() As String
        Get
            Return ls_callingfrm
        End Get
        Set(ByVal value As String)
            ls_callingfrm = value
        End Set
    End Property

    ''' <summary>
    ''' Passes the value straight through to ll_RemindEnqID as a Long, with no range check, so zero
    ''' or a negative number is stored as given.
    ''' </summary>
    Public Property Remind_EnquiryNo As Long
        Get
            Return ll_RemindEnqID
        End Get
        Set(value As Long)
            ll_RemindEnqID = value
        End Set
    End Property

    ''' <summary>
    ''' This property and the three below each wrap one ws_rt field unchanged; being Private, only
    ''' code in this class can get or set them.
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

#Region " Procedure "

    ''' <summary>
    ''' Styles grdNewEnquiry, grdProductDetail, grdAttachment, grdLink and grdFTP in that order
    ''' inside one Try. If any grid lacks a column index used here, the ArgumentOutOfRangeException
    ''' stops the method at that point, and every grid after it keeps its default layout.
    ''' </summary>
    Private Sub wp_AddTableStyles()

        Try

            ' Only the main lead grid gets bold headers; the other grids get regular ones. grdLink
            ' gets no header font here, so it keeps its own default.
            grdNewEnquiry.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Bold, GraphicsUnit.Point)
            grdProductDetail.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Regular, GraphicsUnit.Point)
            grdAttachment.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Regular, GraphicsUnit.Point)
            grdFTP.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Regular, GraphicsUnit.Point)

            ' Columns are addressed by position, not by name, so the data source must keep its
            ' column order. A reordered query would put these headers over the wrong data.
            With grdNewEnquiry
                .Columns(0).HeaderText = "Lead No." : .Columns(0).Width = 120 : .Columns(0).ReadOnly = True : .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(1).HeaderText = "Date" : .Columns(1).Width = 90 : .Columns(1).ReadOnly = True : .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                ' Hidden columns stay in the grid with their values; only their display is turned
                ' off.
                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .Columns(4).HeaderText = "Name" : .Columns(4).Width = 200 : .Columns(4).ReadOnly = True : .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(5).HeaderText = "Contact Person" : .Columns(5).Width = 180 : .Columns(5).ReadOnly = True : .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                ' Amount is left-aligned like the text columns. Unlike most of the others in this
                ' grid it is explicitly marked resizable.
                .Columns(6).HeaderText = "Amount" : .Columns(6).Width = 150 : .Columns(6).Resizable = DataGridViewTriState.True : .Columns(6).ReadOnly = True : .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(7).Visible = False
                .Columns(8).Visible = False
                .Columns(9).Visible = False

                ' The Team column appears only when lg_Edition is exactly 5; for example, with
                ' lg_Edition = 3 column 10 is hidden but still present.
                If lg_Edition = 5 Then
                    .Columns(10).HeaderText = "Team" : .Columns(10).Width = 120 : .Columns(10).ReadOnly = True : .Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                Else
                    .Columns(10).Visible = False
                End If

                ' Column 11 is the last one styled, so the bound source needs at least 12 columns
                ' or this line throws.
                .Columns(11).HeaderText = "Assigned To" : .Columns(11).Width = 120 : .Columns(11).ReadOnly = True : .Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            End With

            ' Columns 0–2, 4 and 11 are hidden; what the user sees depends on the Brand and Model
            ' tests below.
            With grdProductDetail
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).HeaderText = "Product Name" : .Columns(3).Width = 150 : .Columns(3).Resizable = DataGridViewTriState.True : .Columns(3).ReadOnly = True : .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(4).Visible = False

                ' Brand is shown for editions 4, 5 and 7 and hidden for every other value. Or does
                ' not short-circuit, which is harmless here because each operand is a plain
                ' comparison.
                If lg_Edition = 5 Or lg_Edition = 4 Or lg_Edition = 7 Then
                    .Columns(5).HeaderText = "Brand" : .Columns(5).Width = 150 : .Columns(5).Resizable = DataGridViewTriState.True : .Columns(5).ReadOnly = True : .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                Else
                    .Columns(5).Visible = False
                End If

                ' The Model test is the reverse of the Brand test: it hides only for editions 1
                ' and 2. For example, edition 3 shows Model but not Brand, edition 5 shows both,
                ' and edition 1 shows neither.
                If lg_Edition = 1 Or lg_Edition = 2 Then
                    .Columns(6).Visible = False
                Else
                    .Columns(6).HeaderText = "Model" : .Columns(6).Width = 150 : .Columns(6).Resizable = DataGridViewTriState.True : .Columns(6).ReadOnly = True : .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                End If

                ' Qty, Rate and Amount are left-aligned like text, and all are read-only, so the
                ' grid only displays product lines.
                .Columns(7).HeaderText = "Qty" : .Columns(7).Width = 90 : .Columns(7).Resizable = DataGridViewTriState.True : .Columns(7).ReadOnly = True : .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(8).HeaderText = "Rate" : .Columns(8).Width = 90 : .Columns(8).Resizable = DataGridViewTriState.True : .Columns(8).ReadOnly = True : .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(9).HeaderText = "Amount" : .Columns(9).Width = 150 : .Columns(9).Resizable = DataGridViewTriState.True : .Columns(9).ReadOnly = True : .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(10).HeaderText = "Description" : .Columns(10).Width = 150 : .Columns(10).Resizable = DataGridViewTriState.True : .Columns(10).ReadOnly = True : .Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(11).Visible = False
            End With

            ' Attachment rows show Date, File Name and Notes, plus Document Type only for edition
            ' 5; columns 0–2, 5, 6, 9 and 10 stay hidden.
            With grdAttachment
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).HeaderText = "Date" : .Columns(3).ReadOnly = True : .Columns(3).Resizable = DataGridViewTriState.True : .Columns(3).Width = 90 : .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(4).HeaderText = "File Name" : .Columns(4).ReadOnly = True : .Columns(4).Resizable = DataGridViewTriState.True : .Columns(4).Width = 400 : .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(5).Visible = False
                .Columns(6).Visible = False

                If lg_Edition = 5 Then
                    .Columns(7).HeaderText = "Document Type" : .Columns(7).ReadOnly = True : .Columns(7).Resizable = DataGridViewTriState.True : .Columns(7).Width = 210 : .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                Else
                    .Columns(7).Visible = False
                End If

                .Columns(8).HeaderText = "Notes" : .Columns(8).ReadOnly = True : .Columns(8).Resizable = DataGridViewTriState.True : .Columns(8).Width = 300 : .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(9).Visible = False
                .Columns(10).Visible = False
            End With

            ' grdLink has no edition test and shows both a File Path and a File Name column.
            ' Column 8 is the highest index it needs.
            With grdLink
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).HeaderText = "Date" : .Columns(3).ReadOnly = True : .Columns(3).Resizable = DataGridViewTriState.True : .Columns(3).Width = 90 : .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(4).HeaderText = "File Path" : .Columns(4).ReadOnly = True : .Columns(4).Resizable = DataGridViewTriState.True : .Columns(4).Width = 220 : .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(5).HeaderText = "File Name" : .Columns(5).ReadOnly = True : .Columns(5).Resizable = DataGridViewTriState.True : .Columns(5).Width = 180 : .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(6).Visible = False
                .Columns(7).HeaderText = "Remarks" : .Columns(7).ReadOnly = True : .Columns(7).Resizable = DataGridViewTriState.True : .Columns(7).Width = 300 : .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(8).Visible = False
            End With

            ' grdFTP is set up identically to grdAttachment, index for index, including the
            ' edition 5 Document Type column. A layout change made to one grid is not carried over
            ' to the other.
            With grdFTP
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).HeaderText = "Date" : .Columns(3).ReadOnly = True : .Columns(3).Resizable = DataGridViewTriState.True : .Columns(3).Width = 90 : .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(4).HeaderText = "File Name" : .Columns(4).ReadOnly = True : .Columns(4).Resizable = DataGridViewTriState.True : .Columns(4).Width = 400 : .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(5).Visible = False
                .Columns(6).Visible = False

                If lg_Edition = 5 Then
                    .Columns(7).HeaderText = "Document Type" : .Columns(7).ReadOnly = True : .Columns(7).Resizable = DataGridViewTriState.True : .Columns(7).Width = 210 : .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                Else
                    .Columns(7).Visible = False
                End If

                .Columns(8).HeaderText = "Notes" : .Columns(8).ReadOnly = True : .Columns(8).Resizable = DataGridViewTriState.True : .Columns(8).Width = 300 : .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(9).Visible = False
                .Columns(10).Visible = False
            End With

        Catch ex As Exception
            ' The error is reported, but the grids keep whatever formatting was applied before the
            ' failing line.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

    End Sub

    ''' <summary>
    ''' Formats grdLeadContact on its own, separately from wp_AddTableStyles. It needs at least 10
    ''' columns; any columns after index 9 keep their defaults.
    ''' </summary>
    Private Sub wp_AddTableStyleLeadContact()
        ' The wait cursor is set outside the Try. Because the Catch handles the error without
        ' rethrowing, execution still reaches the line that restores the cursor.
        Me.Cursor = Cursors.WaitCursor

        Try
            grdLeadContact.ColumnHeadersDefaultCellStyle.Font = New Font("Tahoma", 9, FontStyle.Regular, GraphicsUnit.Point)

            With grdLeadContact
                ' Columns 0–2 are hidden, yet still get headers, widths and alignment. That
                ' formatting only shows if a later change makes them visible.
                .Columns(0).Visible = False
                .Columns(0).HeaderText = "LCDetailStaticID" : .Columns(0).Width = 150 : .Columns(0).Resizable = DataGridViewTriState.True : .Columns(0).ReadOnly = True : .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(1).Visible = False
                .Columns(1).HeaderText = "enqID" : .Columns(1).Width = 150 : .Columns(1).Resizable = DataGridViewTriState.True : .Columns(1).ReadOnly = True : .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(2).Visible = False
                .Columns(2).HeaderText = "lConID" : .Columns(2).Width = 150 : .Columns(2).Resizable = DataGridViewTriState.True : .Columns(2).ReadOnly = True : .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                ' The visible block runs from Name at index 3 to Address at index 8. All of it is
                ' read-only and 150 pixels wide.
                .Columns(3).HeaderText = "Name" : .Columns(3).Width = 150 : .Columns(3).Resizable = DataGridViewTriState.True : .Columns(3).ReadOnly = True : .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(4).HeaderText = "Designation" : .Columns(4).Width = 150 : .Columns(4).Resizable = DataGridViewTriState.True : .Columns(4).ReadOnly = True : .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(5).HeaderText = "Mobile No" : .Columns(5).Width = 150 : .Columns(5).Resizable = DataGridViewTriState.True : .Columns(5).ReadOnly = True : .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(6).HeaderText = "Telephone No" : .Columns(6).Width = 150 : .Columns(6).Resizable = DataGridViewTriState.True : .Columns(6).ReadOnly = True : .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(7).HeaderText = "Email" : .Columns(7).Width = 150 : .Columns(7).Resizable = DataGridViewTriState.True : .Columns(7).ReadOnly = True : .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(8).HeaderText = "Address" : .Columns(8).Width = 150 : .Columns(8).Resizable = DataGridViewTriState.True : .Columns(8).ReadOnly = True : .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(9).Visible = False
            End With

        Catch ex As Exception
            ' As in wp_AddTableStyles, a missing column reports the exception and leaves the rest
            ' of the grid unformatted.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try

        ' This sets the plain arrow cursor instead of restoring the cursor that was active before
        ' the call.
        Me.Cursor = Cursors.Arrow
    End Sub


#End Region

End Class
