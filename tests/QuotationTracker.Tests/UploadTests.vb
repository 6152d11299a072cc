' Uploads from Excel. The header check reads the workbook through the Excel stand-in; the rows are read
' through Jet OLEDB, which can't run here, so the tests hand the grid the table that read yields and go on from there.
Imports System.IO
Imports System.IO.Compression
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinToolbars

Public Class UploadTests

    ''' <summary>Opens an upload screen through frmMain's menu key in the given edition (the upload menus show only in
    ''' editions 4, 5 and 7; the Team lead upload in 4 and 7) and returns it from the slot the menu fills.</summary>
    Private Shared Function OpenUpload(ps_Key As String, Optional pl_Edition As Long = 3) As Form
        Session.Login()
        modLogin.lg_Edition = pl_Edition
        Dim lo_Menu = DirectCast(Member(BasCommon.ow_Main, "utmMenu"), UltraToolbarsManager)
        Ui.Run(Sub() Invoke(BasCommon.ow_Main, "utmMenu_ToolClick", lo_Menu, New ToolClickEventArgs(lo_Menu.Tools(ps_Key))), DialogResult.OK)
        Select Case ps_Key
            Case "mnuOrgUploadBrand" : Return ObjectForm.go_frmUploadBrand
            Case "mnuOrgUploadCustomer" : Return ObjectForm.ObjFrmUploadCustomer
            Case "mnuOrgUploadParameter" : Return ObjectForm.ObjFrmUploadParameter
            Case Else : Return ObjectForm.ObjFrmUploadEnquiry_Team
        End Select
    End Function

    ''' <summary>Writes a one-sheet workbook ("Sheet1", inline strings) with the given rows.</summary>
    Private Shared Function Workbook(ParamArray ps_Rows()() As String) As String
        Dim ls_Path = Path.Combine(Path.GetTempPath(), "upload_" & Guid.NewGuid().ToString("N") & ".xlsx")
        Dim ls_Rows As New Text.StringBuilder
        For li_Row = 0 To ps_Rows.Length - 1
            ls_Rows.Append("<row r=""" & (li_Row + 1) & """>")
            For li_Col = 0 To ps_Rows(li_Row).Length - 1
                ls_Rows.Append("<c r=""" & ChrW(65 + li_Col) & (li_Row + 1) & """ t=""inlineStr""><is><t>" & Security.SecurityElement.Escape(ps_Rows(li_Row)(li_Col)) & "</t></is></c>")
            Next
            ls_Rows.Append("</row>")
        Next
        Dim lo_Parts As New Dictionary(Of String, String) From {
            {"[Content_Types].xml", "<?xml version=""1.0""?><Types xmlns=""http://schemas.openxmlformats.org/package/2006/content-types""><Default Extension=""rels"" ContentType=""application/vnd.openxmlformats-package.relationships+xml""/><Default Extension=""xml"" ContentType=""application/xml""/><Override PartName=""/xl/workbook.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.sheet.main+xml""/><Override PartName=""/xl/worksheets/sheet1.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.worksheet+xml""/></Types>"},
            {"_rels/.rels", "<?xml version=""1.0""?><Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rId1"" Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/officeDocument"" Target=""xl/workbook.xml""/></Relationships>"},
            {"xl/workbook.xml", "<?xml version=""1.0""?><workbook xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main"" xmlns:r=""http://schemas.openxmlformats.org/officeDocument/2006/relationships""><sheets><sheet name=""Sheet1"" sheetId=""1"" r:id=""rId1""/></sheets></workbook>"},
            {"xl/_rels/workbook.xml.rels", "<?xml version=""1.0""?><Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rId1"" Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/worksheet"" Target=""worksheets/sheet1.xml""/></Relationships>"},
            {"xl/worksheets/sheet1.xml", "<?xml version=""1.0""?><worksheet xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main""><sheetData>" & ls_Rows.ToString() & "</sheetData></worksheet>"}}
        Using lo_Zip = ZipFile.Open(ls_Path, ZipArchiveMode.Create)
            For Each lo_Part In lo_Parts
                Using lo_Writer As New StreamWriter(lo_Zip.CreateEntry(lo_Part.Key).Open())
                    lo_Writer.Write(lo_Part.Value)
                End Using
            Next
        End Using
        Return ls_Path
    End Function


    Private Shared ReadOnly BrandHeader As String() = {"Name", "ContactPerson", "Address", "TelephoneNo", "MobileNo", "FaxNo", "Email", "Website", "Notes"}
    Private Shared ReadOnly CustomerHeader As String() = {"Name", "ContactPerson", "Address", "TelephoneNo", "MobileNo", "Email", "Website", "Notes"}

    ''' <summary>The table the Jet read of Sheet1 gives the grid (header row -> columns; a name per row, Nothing for an
    ''' empty cell), with the Error column that wp_AddTableStyles adds to it (that method then styles the grid's last
    ''' column, which Mono's grid does not create).</summary>
    Private Shared Function SheetRows(ps_Header As String(), ParamArray ps_Names() As String) As DataSet
        Dim lo_Set As New DataSet
        Dim lo_Table = lo_Set.Tables.Add("sheet1")
        For Each ls_Col In ps_Header
            lo_Table.Columns.Add(ls_Col)
        Next
        lo_Table.Columns.Add("Error")
        For Each ls_Name In ps_Names
            lo_Table.Rows.Add(If(ls_Name Is Nothing, CObj(DBNull.Value), ls_Name))
        Next
        lo_Set.AcceptChanges() ' as the adapter's Fill leaves them
        Return lo_Set
    End Function

    ''' <summary>Hands the grid the read rows and runs the screen's row check.</summary>
    Private Shared Function CheckRows(po_Form As Form, ps_Grid As String, ps_Check As String, po_Rows As DataSet) As Boolean
        Dim lo_Grid = DirectCast(Member(po_Form, ps_Grid), DataGridView)
        lo_Grid.DataSource = po_Rows : lo_Grid.DataMember = "sheet1"
        Dim lb_Valid As Boolean
        Ui.Run(Sub() lb_Valid = CBool(Invoke(po_Form, ps_Check)), DialogResult.OK)
        Return lb_Valid
    End Function

    ''' <summary>Runs the screen's wp_Save and waits for its timer (a batch every 2 s) to report the end.</summary>
    Private Shared Function SaveAndWait(po_Form As Form, Optional po_OnDialog As Action(Of Form) = Nothing) As List(Of String)
        Return Ui.Run(Sub()
                          Invoke(po_Form, "wp_Save")
                          Dim ldt_End = Now.AddSeconds(15)
                          Do While Ui.Messages.Count = 0 AndAlso Now < ldt_End
                              Ui.Pump(200)
                          Loop
                      End Sub, DialogResult.OK, po_OnDialog)
    End Function

    Private Shared Function Count(ps_Sql As String, ps_Name As String) As Long
        Return CLng(clsDataStore.Access.GetSingleValue(ps_Sql, {New SqlParameter("@n", ps_Name & "%")}))
    End Function

    <Fact>
    Public Sub BrandUpload_WithoutAFile_OrWithAWrongHeader_IsRefused()
        Dim lo_Form = OpenUpload("mnuOrgUploadBrand")
        Try
            Assert.Contains("QuotationTracker|Please select the file", Ui.Run(Sub() Click(lo_Form, "btnUpload"), DialogResult.OK))
            Dim lo_Header = CType(BrandHeader.Clone(), String())
            lo_Header(1) = "Contact"
            DirectCast(Member(lo_Form, "txtSelectFileName"), TextBox).Text = Workbook(lo_Header, {"Brand A", "Ann"})
            Assert.Contains("QuotationTracker|Please correct the Header Name From  Contact To ContactPerson", Ui.Run(Sub() Click(lo_Form, "btnUpload"), DialogResult.OK))
            Assert.False(DirectCast(Member(lo_Form, "btnSave"), Object).Enabled)
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub BrandUpload_RightHeader_PassesTheCheck()
        Dim lo_Form = OpenUpload("mnuOrgUploadBrand")
        Try
            DirectCast(Member(lo_Form, "txtSelectFileName"), TextBox).Text = Workbook(BrandHeader, {"Brand A", "Ann"})
            Assert.True(CBool(Ui.Invoke(lo_Form, "wf_ValidateHeader")))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub BrandUpload_ReadRows_AreValidatedAndSaved()
        Dim lo_Form = OpenUpload("mnuOrgUploadBrand")
        Dim ls_A = "Brand " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Try
            ' A row without a name is marked and rejected.
            Dim lo_Rows = SheetRows(BrandHeader, ls_A, Nothing)
            Assert.False(CheckRows(lo_Form, "grdBrand", "wf_ValidateData", lo_Rows))
            Assert.Equal("Please enter Name", CStr(lo_Rows.Tables(0).Rows(1)("Error")))
            ' Good rows are inserted in batches by the timer.
            Assert.True(CheckRows(lo_Form, "grdBrand", "wf_ValidateData", SheetRows(BrandHeader, ls_A, ls_A & " B")))
            Assert.Contains("QuotationTracker|Brand uploaded sucessfully", SaveAndWait(lo_Form))
            Assert.Equal(2L, Count("SELECT COUNT(*) FROM Brand WHERE bndName LIKE @n", ls_A))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    ''' <summary>Customer, Parameter and the Team lead upload (edition 4, where their menus show) refuse a workbook
    ''' whose header cell differs, naming it and the expected text, and pass the right header.</summary>
    <Theory>
    <InlineData("mnuOrgUploadCustomer", "Name,ContactPerson,Address,TelephoneNo,MobileNo,Email,Website,Notes", 5, "Mail")>
    <InlineData("mnuOrgUploadParameter", "Parameter", 0, "Param")>
    <InlineData("mnuTeamUploadLeads", "Name,ContactPerson,Address,TelephoneNo,MobileNo,Email,Website,Notes", 7, "Remarks")>
    Public Sub Upload_WrongHeader_IsRefused_RightHeaderPasses(ps_Key As String, ps_Header As String, pi_Wrong As Integer, ps_WrongName As String)
        Dim lo_Form = OpenUpload(ps_Key, 4)
        Dim lo_Header = ps_Header.Split(","c), lo_Bad = ps_Header.Split(","c)
        lo_Bad(pi_Wrong) = ps_WrongName
        Try
            DirectCast(Member(lo_Form, "txtSelectFileName"), TextBox).Text = Workbook(lo_Bad, {"Row A"})
            Assert.Contains("QuotationTracker|Please correct the Header Name From  " & ps_WrongName & " To " & lo_Header(pi_Wrong), Ui.Run(Sub() Click(lo_Form, "btnUpload"), DialogResult.OK))
            Assert.False(DirectCast(Member(lo_Form, "btnSave"), Object).Enabled)
            DirectCast(Member(lo_Form, "txtSelectFileName"), TextBox).Text = Workbook(lo_Header, {"Row A"})
            Assert.True(CBool(Ui.Invoke(lo_Form, "wf_HeaderValidation")))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CustomerUpload_ReadRows_AreValidatedAndSaved()
        Dim lo_Form = OpenUpload("mnuOrgUploadCustomer", 4)
        Dim ls_A = "Customer " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Try
            Dim lo_Rows = SheetRows(CustomerHeader, Nothing, ls_A)
            Assert.False(CheckRows(lo_Form, "grdCustomer", "wf_DataValidation", lo_Rows))
            Assert.Equal("Please enter Name", CStr(lo_Rows.Tables(0).Rows(0)("Error")))
            Assert.True(CheckRows(lo_Form, "grdCustomer", "wf_DataValidation", SheetRows(CustomerHeader, ls_A, ls_A & " B")))
            Assert.Contains("QuotationTracker|Customer uploaded sucessfully", SaveAndWait(lo_Form))
            Assert.Equal(2L, Count("SELECT COUNT(*) FROM Customer WHERE cusName LIKE @n", ls_A))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ParameterUpload_ReadRows_AreValidated_AndSavedUnderTheChosenType()
        Dim lo_Form = OpenUpload("mnuOrgUploadParameter", 4)
        Dim ls_A = "Param " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim lo_Type = DirectCast(Member(lo_Form, "cboParameterType"), ComboBox)
        Try
            Dim lo_Rows = SheetRows({"Parameter"}, ls_A, Nothing)
            Assert.False(CheckRows(lo_Form, "grdParameter", "wf_DataValidation", lo_Rows))
            Assert.Equal("Please enter Parameter", CStr(lo_Rows.Tables(0).Rows(1)("Error")))
            Assert.True(CheckRows(lo_Form, "grdParameter", "wf_DataValidation", SheetRows({"Parameter"}, ls_A, ls_A & " B")))
            ' Without a parameter type the combo is marked and nothing starts.
            Ui.Run(Sub() Invoke(lo_Form, "wp_Save"), DialogResult.OK)
            Assert.Equal("Please select a Parameter Type", DirectCast(Member(lo_Form, "errProvider"), ErrorProvider).GetError(lo_Type))
            lo_Type.SelectedIndex = lo_Type.FindStringExact("Region")
            DirectCast(Member(lo_Form, "txtSelectFileName"), TextBox).Text = "Parameters.xls"
            Assert.Contains("QuotationTracker|Parameter upload sucessfully", SaveAndWait(lo_Form))
            Assert.Equal(2L, Count("SELECT COUNT(*) FROM usrChild WHERE usrpID = 8 AND usrcName LIKE @n", ls_A))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    ''' <summary>The Team lead upload (edition 4): Save asks frmUploadLeadDetails for the employee the leads go to, and
    ''' the timer inserts them for that employee.</summary>
    <Fact>
    Public Sub EnquiryUpload_ReadRows_AreValidated_AndSavedForThePickedEmployee()
        Dim lo_Form = OpenUpload("mnuTeamUploadLeads", 4)
        Dim ls_A = "Lead " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Try
            Dim lo_Rows = SheetRows(CustomerHeader, ls_A, Nothing)
            Assert.False(CheckRows(lo_Form, "grdEnquiry", "wf_DataValidation", lo_Rows))
            Assert.Equal("Please enter Name", CStr(lo_Rows.Tables(0).Rows(1)("Error")))
            Assert.True(CheckRows(lo_Form, "grdEnquiry", "wf_DataValidation", SheetRows(CustomerHeader, ls_A, ls_A & " B")))
            Dim lo_Msgs = SaveAndWait(lo_Form, Sub(f)
                                                   Dim lo_Emp = DirectCast(Member(f, "cboEmployee"), ComboBox)
                                                   lo_Emp.SelectedIndex = lo_Emp.FindStringExact("Administrator")
                                                   Click(f, "btnSave")
                                               End Sub)
            Assert.Contains("QuotationTracker|Lead uploaded sucessfully", lo_Msgs)
            Assert.Equal(2L, Count("SELECT COUNT(*) FROM Enquiry WHERE empID = 1 AND enqName LIKE @n", ls_A))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    ''' <summary>Upload Format copies the shipped template to C:\Temp\QuotationTracker (here below a scratch working
    ''' folder) and hands the copy to the shell, which has no program for it on this machine.</summary>
    <Fact>
    Public Sub CustomerUpload_UploadFormat_CopiesTheShippedTemplate()
        Dim lo_Form = OpenUpload("mnuOrgUploadCustomer", 4)
        Dim ls_Cwd = Environment.CurrentDirectory
        Dim ls_Dir = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "upload_" & Guid.NewGuid().ToString("N"))).FullName
        Try
            Environment.CurrentDirectory = ls_Dir
            Ui.Run(Sub() Click(lo_Form, "btnuploadformat"), DialogResult.OK)
            Assert.Equal(File.ReadAllBytes(Path.Combine(modConnection.sl_ApplicationPath, "Uploads", "QT-Customer.xls")), File.ReadAllBytes("C:\Temp\QuotationTracker\QT-Customer.xls"))
        Finally
            Environment.CurrentDirectory = ls_Cwd
            Directory.Delete(ls_Dir, True)
            lo_Form.Close()
        End Try
    End Sub

End Class
