''' <summary>
''' Holds module-wide shared values; path is read once at module initialization, so later
''' working-directory changes don't alter it.
''' </summary>
Module Module1
    Public path As String = System.IO.Directory.GetCurrentDirectory() '//Obtiene la primer ruta "Carpeta de lanzamiento".
    ''' <summary>
    ''' Only copacidad and cencima get start values; the other fields remain Nothing or 0 until
    ''' assigned.
    ''' </summary>
    Friend copacidad As Integer = 10
    Friend cencima As Boolean = True
    Friend ruta2 As String
    Friend cancho As Integer
    Friend calto As Integer
    Friend ctop As Integer
    Friend cleft As Integer
    Friend ctitulo As String
    Friend ctexto As String
    Friend ctema As String
End Module
