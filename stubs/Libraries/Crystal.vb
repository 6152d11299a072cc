' Crystal.vb: plain stand-in for the report renderer (namespaces CrystalDecisions.CrystalReports.Engine,
' CrystalDecisions.Shared and CrystalDecisions.Windows.Forms); the renderer can't be had here. Written from
' frmReport: a ReportDocument keeps the report path it was loaded from (a missing file is no error), its record
' selection formula, formula field texts, parameter values and table logon info; the viewer control shows these
' as plain text. Only the members the program uses.
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.[Shared]

    Public Class ConnectionInfo
        Public Property ServerName As String = ""
        Public Property DatabaseName As String = ""
        Public Property UserID As String = ""
        Public Property Password As String = ""
    End Class

    Public Class TableLogOnInfo
        Private ReadOnly lo_ConnectionInfo As New ConnectionInfo()

        Public ReadOnly Property ConnectionInfo() As ConnectionInfo
            Get
                Return lo_ConnectionInfo
            End Get
        End Property
    End Class

    Public Class ParameterDiscreteValue
        Public Property Value As Object
    End Class

    Public Class ParameterValues
        Inherits System.Collections.ObjectModel.Collection(Of ParameterDiscreteValue)
    End Class

End Namespace

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits System.ComponentModel.Component
        Private ls_FileName As String = ""
        Private ReadOnly lo_DataDefinition As New DataDefinition()
        Private ReadOnly lo_Database As New Database()

        ''' <summary>Keeps the report path; the report file itself is not read.</summary>
        Public Sub Load(ByVal filename As String)
            ' Unlike the real ReportDocument.Load, which throws when the report cannot be loaded,
            ' any path is taken here, even an empty one or one to a file that does not exist.
            ls_FileName = filename
        End Sub

        ''' <summary>Lets go of the loaded report.</summary>
        Public Sub Close()
            ls_FileName = ""
        End Sub

        Public ReadOnly Property FileName() As String
            Get
                Return ls_FileName
            End Get
        End Property

        Public Property RecordSelectionFormula As String = ""

        Public ReadOnly Property DataDefinition() As DataDefinition
            Get
                Return lo_DataDefinition
            End Get
        End Property

        Public ReadOnly Property Database() As Database
            Get
                Return lo_Database
            End Get
        End Property
    End Class

    Public Class DataDefinition
        Private ReadOnly lo_FormulaFields As New FormulaFieldDefinitions()
        Private ReadOnly lo_ParameterFields As New ParameterFieldDefinitions()

        Public ReadOnly Property FormulaFields() As FormulaFieldDefinitions
            Get
                Return lo_FormulaFields
            End Get
        End Property

        Public ReadOnly Property ParameterFields() As ParameterFieldDefinitions
            Get
                Return lo_ParameterFields
            End Get
        End Property
    End Class

    Public Class FormulaFieldDefinition
        Public Property Name As String = ""
        Public Property Text As String = ""
    End Class

    ''' <summary>Formula fields by name; a field is made the first time its name is asked for.</summary>
    Public Class FormulaFieldDefinitions
        Friend ReadOnly lo_List As New List(Of FormulaFieldDefinition)

        Default Public ReadOnly Property Item(ByVal fieldName As String) As FormulaFieldDefinition
            Get
                For Each lo_Field As FormulaFieldDefinition In lo_List
                    If String.Equals(lo_Field.Name, fieldName, StringComparison.OrdinalIgnoreCase) Then Return lo_Field
                Next
                Dim lo_New As New FormulaFieldDefinition With {.Name = fieldName}
                lo_List.Add(lo_New)
                Return lo_New
            End Get
        End Property
    End Class

    Public Class ParameterFieldDefinition
        Private ReadOnly lo_CurrentValues As New ParameterValues()
        Private ReadOnly ls_Name As String

        Friend Sub New(ByVal ls_FieldName As String)
            ls_Name = ls_FieldName
        End Sub

        Public ReadOnly Property ParameterFieldName() As String
            Get
                Return ls_Name
            End Get
        End Property

        Public ReadOnly Property CurrentValues() As ParameterValues
            Get
                Return lo_CurrentValues
            End Get
        End Property

        Public Sub ApplyCurrentValues(ByVal currentValues As ParameterValues)
            If currentValues Is lo_CurrentValues Then Exit Sub
            lo_CurrentValues.Clear()
            For Each lo_Value As ParameterDiscreteValue In currentValues
                lo_CurrentValues.Add(lo_Value)
            Next
        End Sub
    End Class

    ''' <summary>Parameter fields by position, or by name (a field is made the first time its name is asked for).</summary>
    Public Class ParameterFieldDefinitions
        Friend ReadOnly lo_List As New List(Of ParameterFieldDefinition)

        Default Public ReadOnly Property Item(ByVal index As Integer) As ParameterFieldDefinition
            Get
                Return lo_List(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal fieldName As String) As ParameterFieldDefinition
            Get
                For Each lo_Field As ParameterFieldDefinition In lo_List
                    If String.Equals(lo_Field.ParameterFieldName, fieldName, StringComparison.OrdinalIgnoreCase) Then Return lo_Field
                Next
                Dim lo_New As New ParameterFieldDefinition(fieldName)
                lo_List.Add(lo_New)
                Return lo_New
            End Get
        End Property
    End Class

    Public Class Table
        Public Property LogOnInfo As TableLogOnInfo

        Public Sub ApplyLogOnInfo(ByVal logonInfo As TableLogOnInfo)
            ' Only stores the object, whereas the real method also points the table's connection
            ' at it; Tables here never lists a Table, so no logon ever reaches one.
            Me.LogOnInfo = logonInfo
        End Sub
    End Class

    ''' <summary>The report's tables: none, because no report file is read.</summary>
    Public Class Tables
        Private ReadOnly lo_List As New List(Of Table)

        Default Public ReadOnly Property Item(ByVal index As Integer) As Table
            Get
                Return lo_List(index)
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return lo_List.Count
            End Get
        End Property
    End Class

    Public Class Database
        Private ReadOnly lo_Tables As New Tables()

        Public ReadOnly Property Tables() As Tables
            Get
                Return lo_Tables
            End Get
        End Property
    End Class

End Namespace

Namespace CrystalDecisions.Windows.Forms

    ''' <summary>
    ''' Report viewer stand-in: shows, as read-only text, what the report given in ReportSource was asked to print.
    ''' </summary>
    Public Class CrystalReportViewer
        Inherits Global.System.Windows.Forms.Control

        Private ReadOnly lo_Text As New Global.System.Windows.Forms.TextBox()
        Private lo_ReportSource As Object

        Public Sub New()
            lo_Text.Multiline = True
            lo_Text.ReadOnly = True
            lo_Text.ScrollBars = Global.System.Windows.Forms.ScrollBars.Both
            lo_Text.WordWrap = False
            lo_Text.BackColor = Global.System.Drawing.Color.White
            Me.Controls.Add(lo_Text)
        End Sub

        Protected Overrides Sub OnLayout(ByVal levent As Global.System.Windows.Forms.LayoutEventArgs)
            MyBase.OnLayout(levent)
            lo_Text.Bounds = Me.ClientRectangle
        End Sub

        Public Property ActiveViewIndex As Integer
        Public Property BorderStyle As Global.System.Windows.Forms.BorderStyle
        ''' <summary>
        ''' Stored only: unlike the real viewer, setting it neither shows nor hides a group tree.
        ''' </summary>
        Public Property DisplayGroupTree As Boolean
        ''' <summary>
        ''' Only written into the shown text and never used to filter records as the real viewer
        ''' does; ViewTimeSelectionFormula below is not even shown.
        ''' </summary>
        Public Property SelectionFormula As String = ""
        Public Property ViewTimeSelectionFormula As String = ""

        ''' <summary>The shown text (what the viewer displays).</summary>
        Public ReadOnly Property ReportText() As String
            Get
                Return lo_Text.Text
            End Get
        End Property

        Public Property ReportSource() As Object
            Get
                Return lo_ReportSource
            End Get
            Set(ByVal value As Object)
                lo_ReportSource = value
                ' The text is built once, here: unlike the real viewer, later changes to the
                ' document or to SelectionFormula do not show until ReportSource is set again.
                lo_Text.Text = wf_Describe(TryCast(value, CrystalDecisions.CrystalReports.Engine.ReportDocument))
            End Set
        End Property

        Private Function wf_Describe(ByVal lo_Report As CrystalDecisions.CrystalReports.Engine.ReportDocument) As String
            If lo_Report Is Nothing Then Return ""
            Dim lo_Sb As New System.Text.StringBuilder()
            Dim ls_File As String = lo_Report.FileName
            lo_Sb.AppendLine("Report: " & Global.System.IO.Path.GetFileName(ls_File.Replace("\"c, "/"c)))
            lo_Sb.AppendLine("Report file: " & ls_File & If(Global.System.IO.File.Exists(ls_File), "", " (not present; the report itself can't be rendered here)"))
            lo_Sb.AppendLine("Record selection formula: " & lo_Report.RecordSelectionFormula)
            If SelectionFormula <> "" Then lo_Sb.AppendLine("Viewer selection formula: " & SelectionFormula)
            lo_Sb.AppendLine("Formula fields:")
            For Each lo_Field As CrystalDecisions.CrystalReports.Engine.FormulaFieldDefinition In lo_Report.DataDefinition.FormulaFields.lo_List
                lo_Sb.AppendLine("  " & lo_Field.Name & " = " & lo_Field.Text)
            Next
            lo_Sb.AppendLine("Parameters:")
            For Each lo_Param As CrystalDecisions.CrystalReports.Engine.ParameterFieldDefinition In lo_Report.DataDefinition.ParameterFields.lo_List
                Dim lo_Values As New List(Of String)
                For Each lo_Value As ParameterDiscreteValue In lo_Param.CurrentValues
                    lo_Values.Add(CStr(lo_Value.Value))
                Next
                lo_Sb.AppendLine("  " & lo_Param.ParameterFieldName & " = " & String.Join(", ", lo_Values))
            Next
            Return lo_Sb.ToString()
        End Function

    End Class

End Namespace
