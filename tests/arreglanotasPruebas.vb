''' <summary>
''' Runs the arreglanotas form over a notes folder inside a fresh application-data folder and checks
''' the files it leaves. A note that starts with its number gains a "False" line after that number,
''' while an unreadable note stays as written. Afterwards 2.4.ver must exist, and when 2.4.ver is
''' already there nothing is rewritten.
''' </summary>
Public Class arreglanotasPruebas
    <Fact>
    Public Sub ReescribeLasNotasAl24()
        Dim notas As String = carpeta() & "/notasuno/"
        IO.Directory.CreateDirectory(notas)
        IO.File.WriteAllText(notas & "nota3", "3" & vbNewLine & "Compra" & vbNewLine & "leche")
        IO.File.WriteAllText(notas & "nota4", "x" & vbNewLine & "Roto")

        Application.Run(New arreglanotas.Form1)

        Assert.Equal(New String() {"3", "False", "Compra", "leche"}, IO.File.ReadAllLines(notas & "nota3"))
        ' A note that can't be read is kept as it was.
        Assert.Equal("x" & vbNewLine & "Roto", IO.File.ReadAllText(notas & "nota4"))
        Assert.True(IO.File.Exists(notas & "2.4.ver"))
    End Sub

    <Fact>
    Public Sub Con24VerNoCambiaNada()
        Dim notas As String = carpeta() & "/notasuno/"
        IO.Directory.CreateDirectory(notas)
        IO.File.WriteAllText(notas & "nota3", "3" & vbNewLine & "Compra")
        IO.File.WriteAllText(notas & "2.4.ver", "")

        Application.Run(New arreglanotas.Form1)

        Assert.Equal("3" & vbNewLine & "Compra", IO.File.ReadAllText(notas & "nota3"))
    End Sub
End Class
