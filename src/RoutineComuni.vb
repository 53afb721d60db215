''' <summary>
''' Routines shared by the windows of the program.
''' </summary>
Module RoutineComuni
    ''' <summary>
    ''' Starts the module named by OK_Geo.ModuloDaAttivare, looked up by name in the application's
    ''' startup folder.
    ''' </summary>
    Public Sub AttivaModulo()
        Process.Start(Application.StartupPath & "\" & OK_Geo.ModuloDaAttivare)
    End Sub
End Module
