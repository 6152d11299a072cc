' Holds the system settings form's checks and data loading: it checks the employee and customer
' mail settings before use and fills the settings tabs from rows of SystemSettingsChild. wp_Fill
' builds the day and month combo lists, and wp_Retrieve then calls each section loader in turn.
' Each loader queries one fixed sscID, reads the first row, turns DBNull into blank or unchecked,
' and enables or disables the section's controls from its checkbox. The combos must be bound by
' wp_FillCboDateMonth before wp_Retrieve_FinancialYear sets their SelectedValue, and each loader
' writes its section name into the shared gs_Dialog.
#Region "Imports"
Imports Infragistics.Win.UltraWinTabControl
Imports System.Data.SqlClient
#End Region
Partial Public Class frmCpNew
    Inherits System.Windows.Forms.Form

#Region "Enum"
#End Region

#Region "Variables"
#End Region

#Region "Control"

#Region "SystemSettings"
#Region "Report file Selection"


    ''' <summary>
    ''' Opens the same report file selection as the service slip link, so both links act the same
    ''' way.
    ''' </summary>
    Private Sub lbllnkContract_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        'report file select
        wp_selectReportFile()
    End Sub



    Private Sub lbllnkServiceSlip_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        'report file select
        wp_selectReportFile()
    End Sub
#End Region

#End Region

#Region "Validation"
    ''' <summary>
    ''' Checks the employee mail tab in order: address, host name, then port. It stops at the first
    ''' failure, shows the error on that control and returns False; on an exception it shows a
    ''' message and returns the default False, and the Finally block always puts the cursor back.
    ''' </summary>
    Public Function wf_Isvalid_Employee() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Only the empty case moves focus to the box; the format failures below set the error
            ' but leave focus where it was.
            If Trim(txtEmpEmail.Text) = "" Then
                ''error
                epControlPanel.SetError(txtEmpEmail, "Please enter emailId")
                txtEmpEmail.Focus()
                Return False

            End If
            If Trim(txtEmpEmail.Text) <> "" Then
                ' The separator check runs before the address check, so a list joined by some
                ' other character gets the separator message instead of the invalid address
                ' message.
                If ClsValidation.IsVaildEmailSeperator(txtEmpEmail.Text) = True Then

                    If ClsValidation.IsValidEmail(txtEmpEmail.Text) = False Then

                        epControlPanel.SetError(txtEmpEmail, "Please enter valid emailId")
                        Return False


                    End If
                Else
                    epControlPanel.SetError(txtEmpEmail, "EmailID should be seperator by ,and ;")
                    Return False

                End If
            End If

            ' The email error is cleared only once every email check has passed, so an old message
            ' stays until the input is fixed.
            epControlPanel.SetError(txtEmpEmail, "")

            If Trim(txtEmpHostName.Text) = "" Then
                ''error
                epControlPanel.SetError(txtEmpHostName, "Enter a Host Name")
                txtEmpHostName.Focus()
                Return False
            End If
            epControlPanel.SetError(txtEmpHostName, "")

            ' The port must be a whole number from 1 to 65535.
            Dim lc_intEmpPort As Integer
            ' TryParse fails on text such as "25a", and the range check rejects the rest, so "0"
            ' and "70000" fail while " 25 " passes after Trim.
            If Not Integer.TryParse(Trim(txtEmpSMTP.Text), lc_intEmpPort) OrElse lc_intEmpPort < 1 OrElse lc_intEmpPort > 65535 Then
                ''error
                epControlPanel.SetError(txtEmpSMTP, "Please enter Port no. in figures only" & vbCrLf & "Avoid the use of any Characters")
                txtEmpSMTP.Focus()
                Return False
            End If
            epControlPanel.SetError(txtEmpSMTP, "")

            Return True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Function

    ''' <summary>
    ''' Runs the same checks as wp_Isvalid_Employee, in the same order, on the customer mail tab's
    ''' controls, with the same return and cursor handling.
    ''' </summary>
    Public Function wf_Isvalid_Customer() As Boolean
        Me.Cursor = Cursors.WaitCursor
        Try
            If Trim(txtCusEmail.Text) = "" Then
                ''error
                epControlPanel.SetError(txtCusEmail, "Please enter emailId")
                txtCusEmail.Focus()
                Return False

            End If
            If Trim(txtCusEmail.Text) <> "" Then
                If ClsValidation.IsVaildEmailSeperator(txtCusEmail.Text) = True Then

                    If ClsValidation.IsValidEmail(txtCusEmail.Text) = False Then

                        epControlPanel.SetError(txtCusEmail, "Please enter valid emailId")
                        Return False


                    End If
                Else
                    epControlPanel.SetError(txtCusEmail, "EmailID should be seperator by ,and ;")
                    Return False

                End If
            End If

            epControlPanel.SetError(txtCusEmail, "")

            If Trim(txtCusHostname.Text) = "" Then
                ''error
                epControlPanel.SetError(txtCusHostname, "Enter a Host Name")
                txtCusHostname.Focus()
                Return False
            End If
            epControlPanel.SetError(txtCusHostname, "")

            Dim lc_intCusPort As Integer
            ' Same port rule as the employee tab: "587" passes, while "0", "65536" and "abc" show
            ' the port error.
            If Not Integer.TryParse(Trim(txtCusSMTP.Text), lc_intCusPort) OrElse lc_intCusPort < 1 OrElse lc_intCusPort > 65535 Then
                ''error
                epControlPanel.SetError(txtCusSMTP, "Please enter Port no. in figures only" & vbCrLf & "Avoid the use of any Characters")
                txtCusSMTP.Focus()
                Return False
            End If
            epControlPanel.SetError(txtCusSMTP, "")

            Return True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        Finally
            Me.Cursor = Cursors.Arrow
        End Try
    End Function

#End Region

#Region "Business Functions"
    ''' <summary>
    ''' Sets up the lists the settings tabs need before any values are loaded into them.
    ''' </summary>
    Public Sub wp_Fill()
        Me.Cursor = Cursors.WaitCursor
        Try

            ''System Settings

            ''Financial Year
            wp_FillCboDateMonth()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub


    ''' <summary>
    ''' Loads every settings section one after another under a single Try, so an exception that
    ''' reaches this method stops the sections after it from loading. The cursor is set back to
    ''' Arrow here after all loaders have run.
    ''' </summary>
    Public Sub wp_Retrieve()
        Me.Cursor = Cursors.WaitCursor
        Try
            ''System Settings
            wp_Retrieve_Backup()
            wp_Retrieve_DMS()
            wp_Retrieve_FTP()

            wp_Retrieve_SMS_Customer()
            wp_Retrieve_SMS_Employee()

            wp_Retrieve_Mail_Employee()
            wp_Retrieve_Mail_Customer()

            ' Must run after wp_Fill, because it picks items in the day and month combos that
            ' wp_FillCboDateMonth binds.
            wp_Retrieve_FinancialYear()
            wp_Retrieve_ReportTitle()
            wp_Retrieve_Quotation()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub


#Region "FinancialYear"
    ''' <summary>
    ''' Reads setting row 10: sscYesNo1 is the on/off flag, sscNumber1 the day and sscNumber2 the
    ''' month. If the query returns no rows, Rows(0) throws and the message box shows instead. The
    ''' wait cursor set here is not reset in this method; under wp_Retrieve it goes back to Arrow at
    ''' the end.
    ''' </summary>
    Public Sub wp_Retrieve_FinancialYear()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lc_strSQLQuery As String
            Dim lc_ObjDtTab As DataTable
            lc_ObjDtTab = New DataTable

            lc_strSQLQuery = "SELECT sscNumber1,sscNumber2,sscYesNo1 FROM SystemSettingsChild " & "WHERE sscID = " & 10

            lc_ObjDtTab = clsDataStore.Access.FillStatement(lc_strSQLQuery)

            If IsDBNull(lc_ObjDtTab.Rows(0)("sscYesNo1")) = True Then
                chkFinYear.CheckState = CheckState.Unchecked
            Else
                chkFinYear.Checked = lc_ObjDtTab.Rows(0)("sscYesNo1")
            End If


            If IsDBNull(lc_ObjDtTab.Rows(0)("sscNumber1")) = True Then
                ' The day list only holds IDs 1 to 31, so a stored null leaves no day chosen.
                cboDate.SelectedValue = 0
            Else
                cboDate.SelectedValue = CLng(lc_ObjDtTab.Rows(0)("sscNumber1"))
            End If

            If IsDBNull(lc_ObjDtTab.Rows(0)("sscNumber2")) = True Then
                cboMonth.SelectedValue = -1
            Else
                cboMonth.SelectedValue = CLng(lc_ObjDtTab.Rows(0)("sscNumber2"))
            End If

            ' When the setting is on, the day, month and verify controls are enabled and save is
            ' disabled; when it is off, the reverse holds.
            If chkFinYear.Checked = True Then
                cboDate.Enabled = True
                cboMonth.Enabled = True
                btnVerifyYear.Enabled = True
                btnYearSave.Enabled = False

            Else
                cboDate.Enabled = False
                cboMonth.Enabled = False
                btnVerifyYear.Enabled = False
                btnYearSave.Enabled = True
            End If


            gs_Dialog = "Financial Year"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
    ''' <summary>
    ''' Builds two in-memory lists: IDs 1 to 12 with the month names from MonthName, and IDs 1 to 31
    ''' with the same number shown as the day. A month list always has 31 days, whatever the month.
    ''' </summary>
    Private Sub wp_FillCboDateMonth()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lc_objdtMonth As DataTable
            Dim lc_objdtDate As DataTable
            Dim lc_objRowMonth As DataRow
            Dim lc_objRowDate As DataRow
            lc_objdtMonth = New DataTable
            lc_objdtDate = New DataTable
            Dim lc_i As Long


            ' The columns are added with no DataType, so they default to String and each ID is
            ' stored as text.
            lc_objdtMonth.Columns.Add().ColumnName = "ID"
            lc_objdtMonth.Columns.Add().ColumnName = "Month Name"

            lc_i = 1
            Do While lc_i <= 12
                lc_objRowMonth = lc_objdtMonth.NewRow
                lc_objRowMonth.Item("ID") = lc_i
                lc_objRowMonth.Item("Month Name") = MonthName(lc_i)
                lc_objdtMonth.Rows.Add(lc_objRowMonth)
                lc_objRowMonth = Nothing
                lc_i = lc_i + 1
            Loop

            cboMonth.DataSource = lc_objdtMonth
            cboMonth.ValueMember = "ID"
            cboMonth.DisplayMember = "Month Name"
            ' Setting SelectedIndex to -1 after binding leaves both combos empty until a saved
            ' value is loaded.
            cboMonth.SelectedIndex = -1


            lc_objdtDate.Columns.Add().ColumnName = "ID"
            lc_objdtDate.Columns.Add().ColumnName = "Date"


            lc_i = 1
            Do While lc_i <= 31
                lc_objRowDate = lc_objdtDate.NewRow
                lc_objRowDate.Item("ID") = lc_i
                lc_objRowDate.Item("Date") = lc_i
                lc_objdtDate.Rows.Add(lc_objRowDate)
                lc_objRowDate = Nothing
                lc_i = lc_i + 1
            Loop

            cboDate.DataSource = lc_objdtDate
            cboDate.ValueMember = "ID"
            cboDate.DisplayMember = "Date"
            cboDate.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        ' This resets the cursor to Arrow, so wp_Fill ends with a normal cursor even though it
        ' sets the wait cursor itself.
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region "Backup"
    ''' <summary>
    ''' Reads setting row 5: sscText1 is the backup path and sscYesNo1 the on/off flag, with nulls
    ''' shown as an empty path and an unchecked box.
    ''' </summary>
    Private Sub wp_Retrieve_Backup()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lc_strSQLQuery As String
            Dim lc_ObjDtTab As DataTable
            lc_ObjDtTab = New DataTable

            lc_strSQLQuery = "SELECT sscText1, sscYesNo1 FROM SystemSettingsChild " & "WHERE sscID = " & 5

            lc_ObjDtTab = clsDataStore.Access.FillStatement(lc_strSQLQuery)

            If IsDBNull(lc_ObjDtTab.Rows(0)("sscText1")) = True Then
                txtBupPath.Text = ""
            Else
                txtBupPath.Text = lc_ObjDtTab.Rows(0)("sscText1")
            End If

            If IsDBNull(lc_ObjDtTab.Rows(0)("sscYesNo1")) = True Then
                ChkEnableBup.CheckState = CheckState.Unchecked
            Else
                ChkEnableBup.Checked = lc_ObjDtTab.Rows(0)("sscYesNo1")
            End If

            ' The controls follow the same on/off pattern as the financial year section: path,
            ' browse and verify are enabled only while the box is checked, and save only while it
            ' is not.
            If ChkEnableBup.Checked = True Then
                txtBupPath.Enabled = True
                btnBupPath.Enabled = True
                btnBupVerify.Enabled = True
                btnBupSave.Enabled = False
            Else
                txtBupPath.Enabled = False
                btnBupPath.Enabled = False
                btnBupVerify.Enabled = False
                btnBupSave.Enabled = True
            End If


            gs_Dialog = "Backup"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region "Attachments/DMS"
    ''' <summary>
    ''' Reads setting row 2: the attachment path, the on/off flag and three numbers, shown as
    ''' maximum file size, disk quota and disk used. Each null is shown as blank text.
    ''' </summary>
    Private Sub wp_Retrieve_DMS()
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim lc_strSQLQuery As String
            Dim lc_ObjDtTab As DataTable
            lc_ObjDtTab = New DataTable

            Dim lc_LngMaxFileSize As Long
            Dim lc_LngDiskQuotaDms As Long
            Dim lc_LngDiskQUotaUsedDms As Double

            lc_strSQLQuery = "SELECT sscText1,sscYesNo1, sscNumber1, sscNumber2, sscNumber3 FROM SystemSettingsChild " & "WHERE sscID = " & 2

            lc_ObjDtTab = clsDataStore.Access.FillStatement(lc_strSQLQuery)

            If IsDBNull(lc_ObjDtTab.Rows(0)("sscText1")) = True Then
                txtDMSpath.Text = ""
            Else
                txtDMSpath.Text = lc_ObjDtTab.Rows(0)("sscText1")
            End If

            If IsDBNull(lc_ObjDtTab.Rows(0)("sscYesNo1")) = True Then
                chkAttachment.CheckState = CheckState.Unchecked
            Else
                chkAttachment.Checked = lc_ObjDtTab.Rows(0)("sscYesNo1")
            End If

            If IsDBNull(lc_ObjDtTab.Rows(0)("sscNumber1")) = True Then
                txtMaxFileSize_Dms.Text = ""
            Else
                ' CLng rounds to the nearest whole number, with halves going to even, so a stored
                ' 10.5 is shown as 10 and 11.5 as 12. Disk used below goes through CDbl and keeps
                ' its fraction.
                lc_LngMaxFileSize = CLng(lc_ObjDtTab.Rows(0)("sscNumber1"))
                txtMaxFileSize_Dms.Text = lc_LngMaxFileSize
            End If

            If IsDBNull(lc_ObjDtTab.Rows(0)("sscNumber2")) = True Then
                txtDiskQuotaDms.Text = ""
            Else
                lc_LngDiskQuotaDms = CLng(lc_ObjDtTab.Rows(0)("sscNumber2"))
                txtDiskQuotaDms.Text = lc_LngDiskQuotaDms
            End If

            If IsDBNull(lc_ObjDtTab.Rows(0)("sscNumber3")) = True Then
                txtDiskUsedDMS.Text = ""
            Else
                lc_LngDiskQUotaUsedDms = CDbl(lc_ObjDtTab.Rows(0)("sscNumber3"))
                txtDiskUsedDMS.Text = lc_LngDiskQUotaUsedDms
            End If

            If chkAttachment.Checked = True Then
                txtDMSpath.Enabled = True
                btnDMSPath.Enabled = True
                btnDMSVerify.Enabled = True
                txtMaxFileSize_Dms.Enabled = True
                txtDiskQuotaDms.Enabled = True
                btnDMSSave.Enabled = False
            Else
                ' When attachments are off, the size and quota boxes are emptied even though they
                ' were just filled, while disk used keeps its loaded value.
                txtDMSpath.Enabled = False
                btnDMSPath.Enabled = False
                btnDMSVerify.Enabled = False
                txtMaxFileSize_Dms.Enabled = False
                txtMaxFileSize_Dms.Text = ""
                txtDiskQuotaDms.Enabled = False
                txtDiskQuotaDms.Text = ""
                btnDMSSave.Enabled = True
            End If

            gs_Dialog = "Attachment"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#End Region
#End Region

End Class
