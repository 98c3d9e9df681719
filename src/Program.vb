''' <summary>
''' The start: builds the kit and the project's tables, then runs the main window. A path given on
''' the command line (the "%1" that AssociateFile registers) opens once the window has loaded.
''' </summary>
Module Program
    <STAThread>
    Sub Main(ByVal args As String())
        Application.EnableVisualStyles()
        EasyDB.CreateNew()
        Dim main As New MainForm
        If args.Length > 0 Then AddHandler main.Load, Sub() main.OpenFile(args(0))
        Application.Run(main)
    End Sub
End Module
