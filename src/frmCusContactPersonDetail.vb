''' <summary>
''' Edits one contact-person row in a DataTable the caller hands in through odt_ContactPerson,
''' choosing the row by StaticID. On load it fills the designation list, then copies the matching
''' row into the text boxes when StaticID is positive. OK validates the fields, then appends a new
''' row when StaticID is 0 or updates the found row otherwise, and closes the form. Nothing is
''' written to the database here; the changes live only in the shared table. Rows.Find needs the
''' table to have a primary key set before the form opens.
''' </summary>
Public Class frmCusContactPersonDetail
    Implements ITransaction
#Region "Variable Declaration"
    Private odt_Customer As DataTable
    ''' <summary>
    ''' 0 means add a new row; any other value is the primary-key value passed to Rows.Find.
    ''' </summary>
    Private wl_CpidStaticID As Long
#End Region

#Region "Property Declaration"
    Public Property StaticID() As Long
        Get
            Return wl_CpidStaticID
        End Get
        Set(ByVal value As Long)
            wl_CpidStaticID = value
        End Set
    End Property
    ''' <summary>
    ''' The table is held by reference, so rows added or changed here are seen by the caller without
    ''' any copy back.
    ''' </summary>
    Public Property odt_ContactPerson() As DataTable
        Get
            Return odt_Customer
        End Get
        Set(ByVal value As DataTable)
            odt_Customer = value
        End Set
    End Property

#End Region

#Region "Control Event"
    Private Sub frmCusContactPersonDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            wp_Fill()
            ' A negative ID skips retrieval, yet btnOk_Click still treats it as an edit, because
            ' only 0 selects add.
            If wl_CpidStaticID > 0 Then
                wp_Retrieve()
            End If
        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "FrmTeamMember_Load")
        End Try
    End Sub
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            If wf_Isvalid() = True Then
                If wl_CpidStaticID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
                End If
            End If
        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "btnOk_Click")
        End Try
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Me.Close()
        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "btnCancel_Click")
        End Try
    End Sub
    Private Sub frmCusContactPersonDetail_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Resets the ID and clears the shared ObjFrmContactPerson reference so a later open
            ' starts fresh.
            wl_CpidStaticID = 0
            ObjFrmContactPerson = Nothing
        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "frmCusContactPersonDetail_Closing()")
        End Try
    End Sub
#End Region


#Region "Interface"
    ''' <summary>
    ''' The checks run in order, so when both fail, the message and focus go to the name field. The
    ''' name test is an exact match on an empty string, so a name of only spaces passes.
    ''' </summary>
    Public Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Dim lb_Valid As Boolean
        Dim ls_ErrMessage As String = ""
        Try

            lb_Valid = True

            If IsNothing(cboDesignation.SelectedValue) Then
                lb_Valid = False
                ls_ErrMessage = "Please select a Designation"
                cboDesignation.Focus()
            End If
            If txtCPDName.Text = "" Then
                lb_Valid = False
                ls_ErrMessage = "Please enter Contact Person Name"
                txtCPDName.Focus()
            End If
            If Not lb_Valid Then
                MsgBox(ls_ErrMessage, MsgBoxStyle.Critical, "Error")
                lb_Valid = False
                Return lb_Valid
            Else
                lb_Valid = True
            End If
        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "wf_Isvalid()")
        End Try
        Return lb_Valid
    End Function
    Public Sub wp_Add() Implements ITransaction.wp_Add
        ' NewRow runs outside the Try, so an error here is caught by btnOk_Click's handler
        ' instead.
        Dim dr As DataRow = odt_Customer.NewRow
        Try


            ' Single quotes are doubled before storing, so O'Neil is kept in the row as O''Neil;
            ' the designation text is stored unchanged.
            dr("cConName") = txtCPDName.Text.Replace("'", "''")
            dr("cConAddress") = txtCPDAddress.Text.Replace("'", "''")
            dr("cConTelephone") = txtCPDTelNo.Text.Replace("'", "''")
            dr("cConMobile") = txtCPMobNo.Text.Replace("'", "''")
            dr("cConEmailID") = txtCPDEmail.Text.Replace("'", "''")
            dr("cConDesignation") = cboDesignation.Text
            odt_Customer.Rows.Add(dr)

            ' Close runs only if every assignment succeeded, so after an error the form stays open
            ' with its entries.
            Me.Close()
        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "wp_Add()")
        Finally
            dr = Nothing
        End Try
    End Sub
    Public Sub wp_Clear() Implements ITransaction.wp_Clear

    End Sub
    Public Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub
    Public Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim dr As DataRow
        Dim ln_Index As Long
        Try
            ' Finds the row whose primary key equals the static ID. When no row matches, an
            ' exception is raised, shown by the handler, and the form stays open.
            dr = odt_Customer.Rows.Find(wl_CpidStaticID)
            ln_Index = odt_Customer.Rows.IndexOf(dr)

            odt_Customer.Rows(ln_Index)("cConName") = txtCPDName.Text.Replace("'", "''")
            odt_Customer.Rows(ln_Index)("cConAddress") = txtCPDAddress.Text.Replace("'", "''")
            odt_Customer.Rows(ln_Index)("cConTelephone") = txtCPDTelNo.Text.Replace("'", "''")
            odt_Customer.Rows(ln_Index)("cConMobile") = txtCPMobNo.Text.Replace("'", "''")
            odt_Customer.Rows(ln_Index)("cConEmailID") = txtCPDEmail.Text.Replace("'", "''")
            odt_Customer.Rows(ln_Index)("cConDesignation") = cboDesignation.Text


            Me.Close()
        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "wp_Edit()")
        End Try
    End Sub
    Public Sub wp_Fill() Implements ITransaction.wp_Fill

        Try
            Dim ls_SQL As String
            ' Loads the active usrChild rows under usrpID 9, with the active flag written through
            ' ClsValueParser.BooleanValue.
            ls_SQL = " select usrcID,usrcName from usrChild where usrpID = 9 and usrcIsActive = " & ClsValueParser.BooleanValue(True) & ""

            cboDesignation.DataSource = clsDataStore.Access.FillStatement(ls_SQL)
            cboDesignation.DisplayMember = "usrcName"
            cboDesignation.ValueMember = "usrcID"

            If cboDesignation.Items.Count > 0 Then
                ' Selecting index 0 and then -1 leaves the list blank. The user must then pick a
                ' designation, since wf_Isvalid rejects an empty SelectedValue.
                cboDesignation.SelectedIndex = 0
                cboDesignation.SelectedIndex = -1
            End If
        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "wp_Fill()")
        End Try


    End Sub
    Public Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim dr As DataRow
        Try
            ' If no row matches, dr is Nothing and the first indexing throws. A DBNull column
            ' value also throws when it is converted to Text.
            dr = odt_Customer.Rows.Find(wl_CpidStaticID)
            txtCPDName.Text = dr("cConName")
            txtCPDAddress.Text = dr("cConAddress")
            txtCPDTelNo.Text = dr("cConTelephone")
            txtCPMobNo.Text = dr("cConMobile")
            txtCPDEmail.Text = dr("cConEmailID")
            cboDesignation.Text = dr("cConDesignation")
            dr = Nothing
        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "wp_Retrieve()")
        End Try
    End Sub
#End Region
End Class
