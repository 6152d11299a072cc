' Shared helpers for the tests: answering the message boxes and dialogs the screens open, and pumping the
' WinForms message loop under Mono/Xvfb.
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module Ui

    ''' <summary>Text of every message box shown during the last Run, "caption|text".</summary>
    Public ReadOnly Messages As New List(Of String)

    ' A modal window left open by a test (one not answered through Run) is closed after 30 s so that no test hangs
    ' the run; the window's title is written to the output.
    Private ReadOnly mo_OpenSince As New Dictionary(Of Form, Date)
    Private ReadOnly mo_Watchdog As New Threading.Timer(AddressOf wp_Watch, Nothing, 5000, 5000)

    Private Sub wp_Watch(ByVal state As Object)
        Try
            For Each lo_Form As Form In Application.OpenForms.Cast(Of Form)().ToList()
                If Not lo_Form.Modal Then Continue For
                If Not mo_OpenSince.ContainsKey(lo_Form) Then mo_OpenSince(lo_Form) = Now
                If Now.Subtract(mo_OpenSince(lo_Form)).TotalSeconds > 30 Then
                    Console.WriteLine("Watchdog closed a modal window left open: " & lo_Form.Text)
                    lo_Form.BeginInvoke(Sub() lo_Form.DialogResult = DialogResult.Cancel)
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Runs an action; each message box it shows is recorded and answered with answer; any other modal
    ''' dialog is handed to onDialog (which fills it and closes it), else closed with Cancel.</summary>
    Public Function Run(action As Action, Optional answer As DialogResult = DialogResult.Yes,
                        Optional onDialog As Action(Of Form) = Nothing) As List(Of String)
        Messages.Clear()
        Dim lo_Seen As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim lo_Timer As New Timer With {.Interval = 50}
        AddHandler lo_Timer.Tick,
            Sub()
                For Each lo_Form As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    If Not lo_Form.Modal OrElse lo_Seen.Contains(lo_Form) Then Continue For
                    Dim lo_Field = lo_Form.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                    If lo_Field IsNot Nothing Then
                        Messages.Add(lo_Form.Text & "|" & CStr(lo_Field.GetValue(lo_Form)))
                        lo_Form.DialogResult = answer
                    Else
                        lo_Seen.Add(lo_Form)
                        If onDialog IsNot Nothing Then onDialog(lo_Form) Else lo_Form.DialogResult = DialogResult.Cancel
                    End If
                Next
            End Sub
        lo_Timer.Start()
        Try
            action()
            Pump()
        Finally
            lo_Timer.Stop()
            lo_Timer.Dispose()
        End Try
        Return New List(Of String)(Messages)
    End Function

    ''' <summary>Lets queued window messages and events run.</summary>
    Public Sub Pump(Optional ms As Integer = 200)
        Dim ldt_End = Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While Now < ldt_End
    End Sub

    ''' <summary>A private or friend member of a form (handlers, controls), for pressing buttons as the user would.</summary>
    Public Function Member(target As Object, name As String) As Object
        Dim lo_Flags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.IgnoreCase
        Dim lo_Type = target.GetType()
        Do While lo_Type IsNot Nothing
            Dim lo_Prop = lo_Type.GetProperty(name, lo_Flags Or BindingFlags.DeclaredOnly)
            If lo_Prop IsNot Nothing Then Return lo_Prop.GetValue(target)
            Dim lo_Field = lo_Type.GetField(name, lo_Flags Or BindingFlags.DeclaredOnly)
            If lo_Field IsNot Nothing Then Return lo_Field.GetValue(target)
            lo_Type = lo_Type.BaseType
        Loop
        Throw New MissingMemberException(target.GetType().Name, name)
    End Function

    ''' <summary>Calls a (private) method of a form, e.g. a button's Click handler.</summary>
    Public Function Invoke(target As Object, name As String, ParamArray args() As Object) As Object
        Dim lo_Flags = BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.IgnoreCase
        Dim lo_Method = target.GetType().GetMethods(lo_Flags).First(Function(m) String.Equals(m.Name, name, StringComparison.OrdinalIgnoreCase) AndAlso m.GetParameters().Length = args.Length)
        Return lo_Method.Invoke(target, args)
    End Function

    ''' <summary>Presses a button the way a click does.</summary>
    Public Sub Click(target As Object, buttonName As String)
        Dim lo_Button = Member(target, buttonName)
        If TypeOf lo_Button Is Button Then
            DirectCast(lo_Button, Button).PerformClick()
        Else
            lo_Button.GetType().GetMethod("PerformClick").Invoke(lo_Button, Nothing)
        End If
    End Sub

End Module
