' Excel.vb: plain stand-in for the Excel automation library (namespace Microsoft.Office.Interop.Excel); Excel is a
' host program that can't be had here. Written from the program's upload screens: Workbooks.Open really reads the
' named .xls or .xlsx file (through the ExcelDataReader package) so that Worksheets("Sheet1").Cells(r, c).Value
' gives the cell values. Only the members the program uses.
Imports System.IO
Imports ExcelDataReader

Namespace Microsoft.Office.Interop.Excel

    Public Class Application
        Private ReadOnly lo_Workbooks As New Workbooks()

        Public ReadOnly Property Workbooks() As Workbooks
            Get
                Return lo_Workbooks
            End Get
        End Property

        Public Sub Quit()
        End Sub
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Workbooks
        ''' <summary>Reads every sheet of the workbook file into memory.</summary>
        Public Function Open(ByVal Filename As String) As Workbook
            Dim lo_Book As New Workbook()
            Using lo_Stream As New FileStream(Filename, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                Using lo_Reader As IExcelDataReader = ExcelReaderFactory.CreateReader(lo_Stream)
                    Do
                        Dim lo_Rows As New List(Of Object())
                        While lo_Reader.Read()
                            Dim lo_Values(lo_Reader.FieldCount - 1) As Object
                            For ll_Col As Integer = 0 To lo_Reader.FieldCount - 1
                                lo_Values(ll_Col) = lo_Reader.GetValue(ll_Col)
                                If TypeOf lo_Values(ll_Col) Is DBNull Then lo_Values(ll_Col) = Nothing
                            Next
                            lo_Rows.Add(lo_Values)
                        End While
                        lo_Book.Worksheets.wp_Add(New Worksheet(lo_Reader.Name, lo_Rows))
                    Loop While lo_Reader.NextResult()
                End Using
            End Using
            Return lo_Book
        End Function
    End Class

    Public Class Workbook
        Private ReadOnly lo_Sheets As New Sheets()

        Public ReadOnly Property Worksheets() As Sheets
            Get
                Return lo_Sheets
            End Get
        End Property

        Public Sub Close()
        End Sub
    End Class

    Public Class Sheets
        Private ReadOnly lo_List As New List(Of Worksheet)

        Friend Sub wp_Add(ByVal lo_Sheet As Worksheet)
            lo_List.Add(lo_Sheet)
        End Sub

        ''' <summary>A sheet by name or by 1-based position; a missing sheet throws.</summary>
        Default Public ReadOnly Property Item(ByVal Index As Object) As Object
            Get
                If TypeOf Index Is String Then
                    For Each lo_Sheet As Worksheet In lo_List
                        If String.Equals(lo_Sheet.Name, CStr(Index), StringComparison.OrdinalIgnoreCase) Then Return lo_Sheet
                    Next
                    Throw New ArgumentException("Invalid index: no sheet named " & CStr(Index) & ".")
                End If
                Return lo_List(CInt(Index) - 1)
            End Get
        End Property
    End Class

    Public Class Worksheet
        Private ReadOnly ls_Name As String
        Private ReadOnly lo_Cells As Range

        Friend Sub New(ByVal ls_SheetName As String, ByVal lo_Rows As List(Of Object()))
            ls_Name = ls_SheetName
            lo_Cells = New Range(lo_Rows, 0, 0)
        End Sub

        Public ReadOnly Property Name() As String
            Get
                Return ls_Name
            End Get
        End Property

        Public ReadOnly Property Cells() As Range
            Get
                Return lo_Cells
            End Get
        End Property
    End Class

    Public Class Range
        Private ReadOnly lo_Rows As List(Of Object())
        Private ReadOnly ll_Row As Integer
        Private ReadOnly ll_Col As Integer

        Friend Sub New(ByVal lo_SheetRows As List(Of Object()), ByVal ll_RowIndex As Integer, ByVal ll_ColumnIndex As Integer)
            lo_Rows = lo_SheetRows
            ll_Row = ll_RowIndex
            ll_Col = ll_ColumnIndex
        End Sub

        ''' <summary>The cell at a 1-based row and column.</summary>
        Default Public ReadOnly Property Item(ByVal RowIndex As Object, ByVal ColumnIndex As Object) As Range
            Get
                Return New Range(lo_Rows, CInt(RowIndex), CInt(ColumnIndex))
            End Get
        End Property

        ''' <summary>The cell's value; Nothing for an empty cell or one outside the used area.</summary>
        Public ReadOnly Property Value() As Object
            Get
                If ll_Row < 1 OrElse ll_Row > lo_Rows.Count Then Return Nothing
                Dim lo_Values As Object() = lo_Rows(ll_Row - 1)
                If ll_Col < 1 OrElse ll_Col > lo_Values.Length Then Return Nothing
                Return lo_Values(ll_Col - 1)
            End Get
        End Property
    End Class

End Namespace
