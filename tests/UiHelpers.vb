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

    ''' <summary>Runs work while tick runs every 50 ms on the UI thread, also inside the modal dialogs that work shows.</summary>
    Public Sub WhileTicking(tick As Action, work As Action)
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub() tick()
            timer.Start()
            work()
        End Using
    End Sub

    ''' <summary>Every message box shown while this runs is answered with the given result; their texts are returned.</summary>
    Public Function Answering(answer As DialogResult, work As Action) As List(Of String)
        Dim seen As New List(Of String)
        WhileTicking(Sub()
                         For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                             If f.GetType().Name.Contains("MessageBox") Then
                                 Dim texts = f.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic).Where(Function(x) x.FieldType Is GetType(String)).Select(Function(x) CStr(x.GetValue(f)))
                                 seen.Add(String.Join(" ", texts) & " " & f.Text)
                                 f.DialogResult = answer
                             End If
                         Next
                     End Sub, work)
        Return seen
    End Function

    ''' <summary>Runs work while the file dialog it opens is answered with file, typed and confirmed as a user would, or
    ''' cancelled where file is Nothing.</summary>
    Public Function ChoosingFile(dialog As FileDialog, file As String, work As Action) As Boolean
        Dim flags = BindingFlags.Instance Or BindingFlags.NonPublic
        Dim shown = False
        WhileTicking(Sub()
                         Dim form = CType(GetType(CommonDialog).GetField("form", flags).GetValue(dialog), Form)
                         If form Is Nothing OrElse Not form.Visible Then Return
                         shown = True
                         If file Is Nothing Then
                             form.DialogResult = DialogResult.Cancel
                             Return
                         End If
                         CType(GetType(FileDialog).GetField("fileNameComboBox", flags).GetValue(dialog), ComboBox).Text = file
                         CType(GetType(FileDialog).GetField("openSaveButton", flags).GetValue(dialog), Button).PerformClick()
                     End Sub, work)
        Return shown
    End Function

    ''' <summary>Saves the project and opens it again, as 文件>保存 and 文件>打开 do; returns the reopened DataSet.</summary>
    Public Function SavedAndReopened() As DataSet
        Dim file = Path.Combine(NewTempFolder(), "project.YTFBD")
        EasyDB.StructureKit.StructureData.Savefile(file)
        EasyDB.StructureKit.NewStructure()
        EasyDB.StructureKit.OpenFile(file)
        Return EasyDB.StructureKit.GetData()
    End Function
End Module
