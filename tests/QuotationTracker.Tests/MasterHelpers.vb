' Helpers of the master and people tests: open a screen as the main menu does, fill
' its boxes, pick a grid row as a click does, and read the database with parameters.
Imports System.Data.SqlClient

Public Module MasterHelpers

    ''' <summary>Logs in, sets the edition frmWelcome sets (3) unless told otherwise, and shows the
    ''' screen as an MDI child of the main window.</summary>
    Public Function OpenChild(Of T As Form)(ByVal po_Form As T, Optional ByVal pl_Edition As Long = 3) As T
        Session.Login()
        modLogin.lg_Edition = pl_Edition
        po_Form.MdiParent = BasCommon.ow_Main
        Ui.Run(Sub() po_Form.Show(), DialogResult.OK)
        Return po_Form
    End Function

    ''' <summary>Sets the text of a text box (or any control) of a form.</summary>
    Public Sub SetText(ByVal po_Form As Object, ByVal ps_Control As String, ByVal ps_Text As String)
        DirectCast(Member(po_Form, ps_Control), Control).Text = ps_Text
    End Sub

    ''' <summary>In the Parameter master a screen's add-type button opened: checks that the button chose the type,
    ''' saves the name under it, closes the master.</summary>
    Public Sub SaveInOpenedParameterMaster(ByVal pl_Type As Long, ByVal ps_Name As String)
        Dim lo_Para = ObjectForm.ObjFrmParameter
        Try
            Assert.Equal(pl_Type, CLng(DirectCast(Member(lo_Para, "cboParaType"), ComboBox).SelectedValue))
            SetText(lo_Para, "TxtParameterName", ps_Name)
            Assert.Contains("QuotationTracker|Parameter Saved.", Ui.Run(Sub() Click(lo_Para, "btnSave"), DialogResult.OK))
        Finally
            lo_Para.Close()
        End Try
    End Sub

    ''' <summary>Makes the grid row whose column holds the value current and raises the grid's
    ''' CellClick handler, as a mouse click on it does. False when no row holds the value.</summary>
    Public Function ClickRow(ByVal po_Form As Object, ByVal ps_Grid As String, ByVal ps_Column As String, ByVal po_Value As Object,
                             Optional ByVal ps_Handler As String = Nothing) As Boolean
        Dim lo_Grid = DirectCast(Member(po_Form, ps_Grid), DataGridView)
        For Each lo_Row As DataGridViewRow In lo_Grid.Rows
            If CStr(lo_Row.Cells(ps_Column).Value) = CStr(po_Value) Then
                Dim lo_Cell = lo_Row.Cells.Cast(Of DataGridViewCell)().First(Function(c) c.Visible)
                lo_Grid.CurrentCell = lo_Cell
                Ui.Run(Sub() Invoke(po_Form, If(ps_Handler, ps_Grid & "_CellClick"), lo_Grid, New DataGridViewCellEventArgs(lo_Cell.ColumnIndex, lo_Row.Index)), DialogResult.OK)
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>One value read with @p0, @p1... parameters.</summary>
    Public Function DbValue(ByVal ps_SQL As String, ParamArray po_Values() As Object) As Object
        Dim lo_Params = po_Values.Select(Function(v, i) New SqlParameter("@p" & i, v)).ToArray()
        Return clsDataStore.Access.GetSingleValue(ps_SQL, lo_Params)
    End Function

    ''' <summary>Runs an INSERT with @p0, @p1... parameters and returns the new ID.</summary>
    Public Function DbInsert(ByVal ps_SQL As String, ParamArray po_Values() As Object) As Long
        Dim lo_Params = po_Values.Select(Function(v, i) New SqlParameter("@p" & i, v)).ToArray()
        Return clsDataStore.Access.InsertStatement(ps_SQL, lo_Params)
    End Function

    ''' <summary>A short unique name for test data.</summary>
    Public Function NewName(ByVal ps_Prefix As String) As String
        Return ps_Prefix & " " & Guid.NewGuid().ToString("N").Substring(0, 8)
    End Function

    ''' <summary>The error text an ErrorProvider of the form shows on a control.</summary>
    Public Function ErrorOn(ByVal po_Form As Object, ByVal ps_Provider As String, ByVal ps_Control As String) As String
        Return DirectCast(Member(po_Form, ps_Provider), ErrorProvider).GetError(DirectCast(Member(po_Form, ps_Control), Control))
    End Function

    ''' <summary>Every control of a form, nested ones included.</summary>
    Public Function AllControls(ByVal po_Parent As Control) As IEnumerable(Of Control)
        Return po_Parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

End Module
