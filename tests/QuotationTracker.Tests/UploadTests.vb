' Issue 16: uploads from Excel. The header check reads the workbook through the Excel stand-in; the rows are read
' through Jet OLEDB, which can't run here, so the tests hand the grid the table that read yields and go on from there.
Imports System.IO
Imports System.IO.Compression
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinToolbars

Public Class UploadTests

    Private Shared Function OpenBrandUpload() As frmUploadBrand
        Session.Login()
        Dim lo_Menu = DirectCast(Member(BasCommon.ow_Main, "utmMenu"), UltraToolbarsManager)
        Ui.Run(Sub() Invoke(BasCommon.ow_Main, "utmMenu_ToolClick", lo_Menu, New ToolClickEventArgs(lo_Menu.Tools("mnuOrgUploadBrand"))), DialogResult.OK)
        Return ObjectForm.go_frmUploadBrand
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

    ''' <summary>The table the Jet read of Sheet1 gives the grid (header row -> columns), with the Error column that
    ''' wp_AddTableStyles adds to it (that method then styles grid column 9, which Mono's grid does not create).</summary>
    Private Shared Function SheetRows(ParamArray ps_Names() As String) As DataSet
        Dim lo_Set As New DataSet
        Dim lo_Table = lo_Set.Tables.Add("sheet1")
        For Each ls_Col In BrandHeader
            lo_Table.Columns.Add(ls_Col)
        Next
        lo_Table.Columns.Add("Error")
        For Each ls_Name In ps_Names
            lo_Table.Rows.Add(If(ls_Name Is Nothing, CObj(DBNull.Value), ls_Name), "Ann", "Street 1")
        Next
        lo_Set.AcceptChanges() ' as the adapter's Fill leaves them
        Return lo_Set
    End Function

    <Fact>
    Public Sub BrandUpload_WithoutAFile_OrWithAWrongHeader_IsRefused()
        Dim lo_Form = OpenBrandUpload()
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
        Dim lo_Form = OpenBrandUpload()
        Try
            DirectCast(Member(lo_Form, "txtSelectFileName"), TextBox).Text = Workbook(BrandHeader, {"Brand A", "Ann"})
            Assert.True(CBool(Ui.Invoke(lo_Form, "wf_ValidateHeader")))
        Finally
            lo_Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub BrandUpload_ReadRows_AreValidatedAndSaved()
        Dim lo_Form = OpenBrandUpload()
        Dim ls_A = "Brand " & Guid.NewGuid().ToString("N").Substring(0, 8), ls_B = ls_A & " B"
        Dim lo_Grid = DirectCast(Member(lo_Form, "grdBrand"), DataGridView)
        Try
            ' A row without a name is marked and rejected.
            lo_Grid.DataSource = SheetRows(ls_A, Nothing) : lo_Grid.DataMember = "sheet1"
            Dim lb_Valid As Boolean = True
            Ui.Run(Sub() lb_Valid = CBool(Invoke(lo_Form, "wf_ValidateData")), DialogResult.OK)
            Assert.False(lb_Valid)
            Assert.Equal("Please enter Name", CStr(DirectCast(lo_Grid.DataSource, DataSet).Tables(0).Rows(1)("Error")))
            ' Good rows are inserted in batches by the timer.
            lo_Grid.DataSource = SheetRows(ls_A, ls_B) : lo_Grid.DataMember = "sheet1"
            Ui.Run(Sub() lb_Valid = CBool(Invoke(lo_Form, "wf_ValidateData")), DialogResult.OK)
            Assert.True(lb_Valid)
            Dim lo_Msgs = Ui.Run(Sub()
                                     Invoke(lo_Form, "wp_Save")
                                     Dim ldt_End = Now.AddSeconds(15) ' the timer saves a batch every 2 s
                                     Do While Ui.Messages.Count = 0 AndAlso Now < ldt_End
                                         Ui.Pump(200)
                                     Loop
                                 End Sub, DialogResult.OK)
            Assert.Contains("QuotationTracker|Brand uploaded sucessfully", lo_Msgs)
            Assert.Equal(2L, CLng(clsDataStore.Access.GetSingleValue("SELECT COUNT(*) FROM Brand WHERE bndName LIKE @n", {New SqlParameter("@n", ls_A & "%")})))
        Finally
            lo_Form.Close()
        End Try
    End Sub

End Class
