''' <summary>
''' Values shared with the OK_Geo modules.
''' </summary>
Module OK_Geo
    ' Name of the module that RoutineComuni.AttivaModulo starts; the caller sets it before the call.
    Public ModuloDaAttivare As String = ""
End Module
