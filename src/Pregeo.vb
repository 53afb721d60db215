''' <summary>
''' Starts Pregeo, the cadastral survey program, from the application's startup folder.
''' </summary>
Module Pregeo
    Public Sub LancioPregeo()
        ' Like the snapshot helper in Form2, the program is looked up by name in the startup
        ' folder, not on the search path.
        Process.Start(Application.StartupPath & "\Pregeo")
    End Sub
End Module
