Imports System.Reflection

''' <summary>
''' Drives forms the way a user would: finds controls by name, runs their handlers and answers the
''' message boxes that the program raises.
''' </summary>
Public Module UiHelpers
    ''' <summary>The program's start: CreateNew, then the main form's load, with no backup left by an earlier run.</summary>
    Public Function StartMainForm() As MainForm
        Dim temp = Path.Combine(Application.StartupPath, "temp")
        If Directory.Exists(temp) Then Directory.Delete(temp, True)
        EasyDB.CreateNew()
        Dim main As New MainForm
        main.Show()
        Return main
    End Function

    Public Function NewTempFolder() As String
        Return Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
    End Function

    Public Function Find(Of T As Control)(root As Control, name As String) As T
        Return CType(root.Controls.Find(name, True)(0), T)
    End Function

    Public Function Member(target As Object, name As String) As Object
        Dim flags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
        Dim field = target.GetType().GetField(name, flags)
        If field IsNot Nothing Then Return field.GetValue(target)
        Return target.GetType().GetProperty(name, flags).GetValue(target, Nothing)
    End Function

    Public Function Run(target As Object, name As String, ParamArray args() As Object) As Object
        Dim flags = BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic
        Dim method = target.GetType().GetMethods(flags).First(Function(m) m.Name = name AndAlso m.GetParameters().Length = args.Length)
        Return method.Invoke(target, args)
    End Function

    Public Sub Click(form As Form, handler As String)
        Run(form, handler, Nothing, EventArgs.Empty)
    End Sub

    ''' <summary>Every message box shown while this runs is answered with the given result; their texts are returned.</summary>
    Public Function Answering(answer As DialogResult, work As Action) As List(Of String)
        Dim seen As New List(Of String)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If f.GetType().Name.Contains("MessageBox") Then
                                           Dim texts = f.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic).Where(Function(x) x.FieldType Is GetType(String)).Select(Function(x) CStr(x.GetValue(f)))
                                           seen.Add(String.Join(" ", texts) & " " & f.Text)
                                           f.DialogResult = answer
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            work()
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
        Return seen
    End Function
End Module
