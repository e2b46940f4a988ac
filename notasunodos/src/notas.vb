''' <summary>
''' The note store of the scheduled notes, and the program's start.
''' </summary>
Module notas
    ''' <summary>
    ''' A note number that no note file uses yet.
    ''' </summary>
    Friend contador As Integer

    Sub Main()
        ruta2 = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
        IO.Directory.CreateDirectory(ruta2 & "\notasuno")
        sumacont()
        Dim elegir As New Temas
        elegir.ShowDialog()
        Application.Run(New progavisos)
    End Sub

    ''' <summary>
    ''' Moves contador on to the next number that no file in ruta2\notasuno\ uses.
    ''' </summary>
    Sub sumacont()
        Do
            contador = contador + 1
        Loop While IO.File.Exists(ruta2 & "\notasuno\nota" & contador)
    End Sub

    ''' <summary>
    ''' Writes one value a line, in the order that progavisos.rellenar reads them, then the body,
    ''' which spans lines, to the end of the file.
    ''' </summary>
    Sub Guardar(ByVal pathdb As String, ByVal numero As Integer, ByVal vis As Boolean, ByVal titulo As String, ByVal cuerpo As String, ByVal tema As String, ByVal left As Integer, ByVal top As Integer, ByVal opacidad As Integer, ByVal mino As Boolean, ByVal maxiono As Boolean, ByVal fecha As Date, ByVal ultimafecha As String, ByVal archivo As Boolean, ByVal ancho As Integer, ByVal alto As Integer)
        Dim writer As New IO.StreamWriter(pathdb & "nota" & numero)
        For Each valor As Object In New Object() {numero, vis, titulo, tema, left, top, opacidad, mino, maxiono, fecha, ultimafecha, archivo, ancho, alto}
            writer.WriteLine(CStr(valor))
        Next
        writer.Write(cuerpo)
        writer.Close()
    End Sub

    Sub borrar(ByVal pathdb As String, ByVal numero As Integer)
        IO.File.Delete(pathdb & "nota" & numero)
    End Sub
End Module
