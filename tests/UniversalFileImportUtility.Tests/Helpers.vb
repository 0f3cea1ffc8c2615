Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Reaches the forms' private handlers and Friend controls the way the forms' own events do.
''' </summary>
Module Helpers
    Private Const Members As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    Public ReadOnly AppDir As String = Path.GetDirectoryName(GetType(UniversalFileImportUtility.frmMain).Assembly.Location)

    Public Function Run(ByVal target As Object, ByVal name As String, ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, Members).Invoke(target, args)
    End Function

    Public Function Part(ByVal target As Object, ByVal name As String) As Object
        Dim t As Type = target.GetType()
        Dim p As PropertyInfo = t.GetProperty(name, Members)
        If p IsNot Nothing Then Return p.GetValue(target)
        Return t.GetField(name, Members).GetValue(target)
    End Function

    Public Sub SetPart(ByVal target As Object, ByVal name As String, ByVal value As Object)
        Dim f As FieldInfo = target.GetType().GetField(name, Members)
        If f IsNot Nothing Then f.SetValue(target, value) Else target.GetType().GetProperty(name, Members).SetValue(target, value)
    End Sub

    ''' <summary>
    ''' A fresh, empty template store beside the program, as frmMain's load leaves it: no text but
    ''' the byte order mark.
    ''' </summary>
    Public Sub ClearStore()
        File.WriteAllBytes(Path.Combine(AppDir, "Data", "Templates.xml"), Text.Encoding.UTF8.GetPreamble())
    End Sub

    Public Function Fixture(ByVal name As String) As String
        Return Path.Combine(AppDir, "Data", name)
    End Function

    ''' <summary>
    ''' The program's user settings (My.Settings), read and set by name.
    ''' </summary>
    Public ReadOnly Property Settings As Object
        Get
            Return GetType(UniversalFileImportUtility.frmMain).Assembly.GetType("UniversalFileImportUtility.My.MySettings").GetProperty("Default").GetValue(Nothing)
        End Get
    End Property
End Module

Module Globals
    Private ReadOnly ModGlobal As Type = GetType(UniversalFileImportUtility.frmMain).Assembly.GetType("UniversalFileImportUtility.modGlobal")

    ''' <summary>
    ''' Reads or sets a property of the program's modGlobal module.
    ''' </summary>
    Public Property SharedValue(ByVal name As String) As Object
        Get
            Return ModGlobal.GetProperty(name).GetValue(Nothing)
        End Get
        Set(ByVal value As Object)
            ModGlobal.GetProperty(name).SetValue(Nothing, value)
        End Set
    End Property
End Module

Module Dialogs
    ''' <summary>
    ''' Answers, once, the first open form that fits, as a person would: a timer looks for it while
    ''' the code under test waits in a modal dialog.
    ''' </summary>
    Public Function Answer(ByVal fits As Func(Of Form, Boolean), ByVal reply As Action(Of Form)) As Timer
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If fits(f) Then
                                       t.Stop()
                                       reply(f)
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    ''' <summary>
    ''' Closes the next message box, and returns what it said.
    ''' </summary>
    Public Function CloseMessageBox() As Func(Of String)
        Dim said As String = Nothing
        Answer(Function(f) f.GetType().Name = "MessageBoxForm",
               Sub(f)
                   said = TextOf(f)
                   f.Close()
               End Sub)
        Return Function() said
    End Function

    ''' <summary>
    ''' Runs the action, closing a message box that it shows, and returns what the box said, or
    ''' Nothing when it showed none.
    ''' </summary>
    Public Function MessageDuring(ByVal action As Action) As String
        Dim said As String = Nothing
        Dim closer As Timer = Answer(Function(f) f.GetType().Name = "MessageBoxForm",
                                     Sub(f)
                                         said = TextOf(f)
                                         f.Close()
                                     End Sub)
        action()
        closer.Stop()
        Return said
    End Function

    ''' <summary>
    ''' The box draws its text itself, so it is read from the form's own string fields.
    ''' </summary>
    Private Function TextOf(ByVal box As Form) As String
        Return String.Join(" ", box.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic).Where(Function(x) x.FieldType Is GetType(String)).Select(Function(x) x.GetValue(box)))
    End Function
End Module

Module Answers
    ''' <summary>
    ''' Clicks the button of that text on the next message box.
    ''' </summary>
    Public Sub ClickOnMessageBox(ByVal button As String)
        Answer(Function(f) f.GetType().Name = "MessageBoxForm",
               Sub(f) f.Controls.OfType(Of Button)().Single(Function(b) b.Text.Replace("&", "") = button).PerformClick())
    End Sub
End Module
