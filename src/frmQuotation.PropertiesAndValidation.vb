' Holds the quotation form's calling-menu property, private wrappers for the ws_rt* fields, the
' pre-save check and the lookup of the next quotation number. wf_Isvalid checks the customer, then
' the team (one edition only), the employee, the product rows and the billed total, in that order,
' and stops at the first failure. Each failure shows an error icon, brings up the tab holding the
' field and returns False. wp_Get_QuotationNo reads the last stored number and keeps the next one
' in wl_QuotationNumber.
#Region "Imports"
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win.UltraWinToolbars
Imports System.ComponentModel
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine


#End Region

Partial Public Class frmQuotation
    Implements ITransaction

#Region "Constructors"

#End Region

#Region "Public functions"


    ''' <summary>
    ''' Reads and writes ll_CalledMenu directly, with no checks.
    ''' </summary>
    Public Property CallingMenu() As CallingMenuList
        Get
            Return ll_CalledMenu
        End Get
        Set(ByVal Value As CallingMenuList)
            ll_CalledMenu = Value
        End Set
    End Property
#End Region


#Region "Property procedures"

    ''' <summary>
    ''' This and the next three pRt* properties each pass straight through to their ws_rt* field.
    ''' </summary>
    Private Property pRtName() As String
        Get
            Return ws_rtName
        End Get
        Set(ByVal value As String)
            ws_rtName = value
        End Set
    End Property

    Private Property pRtAddress() As String
        Get
            Return ws_rtAddress
        End Get
        Set(ByVal value As String)
            ws_rtAddress = value
        End Set
    End Property

    Private Property pRtContact() As String
        Get
            Return ws_rtContact
        End Get
        Set(ByVal value As String)
            ws_rtContact = value
        End Set
    End Property

    Private Property pRtTaxNo() As String
        Get
            Return ws_rtTaxNo
        End Get
        Set(ByVal value As String)
            ws_rtTaxNo = value
        End Set
    End Property

#End Region

#Region "Validation..."
    ''' <summary>
    ''' Every check that passes clears its error icon, so marks from earlier failed attempts go
    ''' away. If an exception is caught, the message box is shown and the function ends without
    ''' Return, so it gives False.
    ''' </summary>
    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Try
            If txtCusName.Text = "" Then
                errProvider.SetError(txtCusName, "Please enter an Customer")
                utcQuotation.Tabs("QuotGeneral").Selected = True
                cboCustomer.Focus()
                Return False
            Else
                errProvider.SetError(txtCusName, "")
            End If

            ' The team is only required when lg_Edition is 5.
            If lg_Edition = 5 Then
                If cboTeam.SelectedIndex = -1 Then
                    errProvider.SetError(cboTeam, "Please select Team")
                    utcQuotation.Tabs("QuotGeneral").Selected = True
                    cboTeam.Focus()
                    Return False
                Else
                    errProvider.SetError(cboTeam, "")
                End If
            End If

            ' Trim turns an unset value (Nothing) into "", so having no employee selected fails
            ' here too.
            If Trim(cboCreatedBy.SelectedValue) = "" Then
                errProvider.SetError(cboCreatedBy, "Please select Employee Name")
                utcQuotation.Tabs("QuotGeneral").Selected = True
                cboCreatedBy.Focus()
                Return False
            Else
                errProvider.SetError(cboCreatedBy, "")
            End If
            If grdProducts.RowCount = 0 Then
                errProvider.SetError(grdProducts, "Please add the products")
                utcQuotation.Tabs("Products").Selected = True
                Return False
            Else
                errProvider.SetError(grdProducts, "")
            End If

            ' Val reads the leading number in the text, and text that is not numeric gives 0,
            ' which passes. For example, "123.456" rounds to 123.46 before it is compared with the
            ' 14-digit limit.
            If Math.Round(Val(txtBilledAmount.Text), 2) > 99999999999999.0 Then
                errProvider.SetError(txtBilledAmount, "Total amount exceeded the maximum limit. Review tax or product values and try again.")
                utcQuotation.Tabs("Tax").Selected = True
                txtBilledAmount.Focus()
                Return False
            Else
                errProvider.SetError(txtBilledAmount, "")
            End If

            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally

        End Try
    End Function
#End Region

#Region "Quotation Number..."
    ''' <summary>
    ''' Reads lnoLastNumber for the quotation type and adds one, so a stored 41 gives 42. Nothing is
    ''' written back to LastNo here.
    ''' </summary>
    Private Sub wp_Get_QuotationNo()
        Me.Cursor = Cursors.WaitCursor
        Dim ls_SQL As String
        Try
            ls_SQL = "SELECT lnoLastNumber FROM LastNo WHERE lnoType_lstID=" & LastNoTypes.Quotation
            wl_QuotationNumber = clsDataStore.Access.GetSingleValue(ls_SQL)
            wl_QuotationNumber += 1
        Catch ex As Exception
            Throw ex
        Finally
            ls_SQL = Nothing
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region
#Region "Form Component Designer declarations"

#End Region

#Region "Form Component Designer functions"

#End Region

End Class

Partial Class frmQuotation
    Inherits System.Windows.Forms.Form

#Region "Form Component Designer declarations"

#End Region

#Region "Form Component Designer functions"

#End Region
End Class
