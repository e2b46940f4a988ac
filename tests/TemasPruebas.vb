''' <summary>
''' Checks the theme chooser Temas by driving its controls as a user would. Each test builds a fresh
''' launch folder with abrir and copies the shipped theme under the names it needs. Picking goes
''' through elegir, which selects an item and raises the list's click. Installing goes through
''' instalar, which queues the dialog answers before pressing the button. The assertions read the
''' list, ctema, the preview notatema and the files left under temas.
''' </summary>
Public Class TemasPruebas
    ''' <summary>
    ''' Temas as the start shows it, over a launch folder whose temas folder holds these themes.
    ''' </summary>
    Private Function abrir(ByVal ParamArray temas() As String) As Temas
        ' Module1.path is set before New Temas because the list is expected to show the folders
        ' under path/temas.
        Module1.path = carpeta()
        For Each nombre As String In temas
            copiartema(Module1.path & "/temas", nombre)
        Next
        Dim ventana As New Temas
        ventana.Show()
        Return ventana
    End Function

    ' Installs through "Instalar Tema...", answering the file dialog with nut and the message that
    ' follows; returns the captions of both.
    Private Function instalar(ByVal ventana As Temas, ByVal nut As String) As List(Of String)
        ' contestar only starts a timer, so it must come before the click; the dialogs open inside
        ' PerformClick and are answered there. Item 0 of the captions is the file dialog's and
        ' item 1 the message box's.
        Dim titulos As List(Of String) = contestar(nut, "Open", "OK")
        ventana.Button3.PerformClick()
        Return titulos
    End Function

    <Fact>
    Public Sub ListaCadaTema()
        Dim ventana As Temas = abrir("azul", "amarillo")
        ' The items must come out as amarillo then azul, the reverse of the order abrir copied
        ' them in.
        Assert.Equal(New String() {"amarillo", "azul"}, ventana.lvtema.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray())
        ventana.Close()
    End Sub

    <Fact>
    Public Sub MuestraElTemaPulsado()
        Dim ventana As Temas = abrir("amarillo", "rojo")
        Dim tema As String = Module1.path & "/temas/rojo/"
        ' Replacing 1.bmp with blue and 8.bmp with red makes the two pieces tell apart in the
        ' preview. The corner pixel must come from 1.bmp, and BackColor must take 8.bmp's red.
        For Each pieza In {New With {.archivo = "1.bmp", .color = Color.Blue}, New With {.archivo = "8.bmp", .color = Color.Red}}
            Dim imagen As New Bitmap(8, 8)
            Graphics.FromImage(imagen).Clear(pieza.color)
            imagen.Save(tema & pieza.archivo, Imaging.ImageFormat.Bmp)
        Next

        elegir(ventana, "rojo")

        ' The path comes back with backslashes and a trailing "\" although it was built with "/",
        ' the form that UserControl1.tema appends 1.bmp and the rest to.
        Assert.Equal(Module1.path & "\temas\rojo\", ventana.notatema.tema)
        Assert.Equal(Color.Red.ToArgb(), ventana.notatema.BackColor.ToArgb())
        Dim vista As New Bitmap(ventana.notatema.Width, ventana.notatema.Height)
        ventana.notatema.DrawToBitmap(vista, New Rectangle(Point.Empty, vista.Size))
        Assert.Equal(Color.Blue.ToArgb(), vista.GetPixel(0, 0).ToArgb())
        Assert.Equal(Color.Red.ToArgb(), vista.GetPixel(vista.Width \ 2, vista.Height \ 2).ToArgb())
        ventana.Close()
    End Sub

    <Fact>
    Public Sub AceptarEligeYCancelarNo()
        ' ctema starts as "antes" so it can show that Button1 leaves it untouched and Button2
        ' stores the pick. The second window is made with New to keep the same folder.
        ctema = "antes"
        Dim ventana As Temas = abrir("amarillo")
        elegir(ventana, "amarillo")
        ventana.Button1.PerformClick()
        Assert.Equal("antes", ctema)

        ventana = New Temas
        ventana.Show()
        elegir(ventana, "amarillo")
        ventana.Button2.PerformClick()
        Assert.Equal("amarillo", ctema)
    End Sub

    <Fact>
    Public Sub UnTemaSin8bmpNoSeElige()
        Dim ventana As Temas = abrir("amarillo", "roto")
        ' An 8.bmp that is not an image must make picking roto fail, leaving the earlier pick
        ' amarillo as the one Button2 stores.
        IO.File.WriteAllText(Module1.path & "/temas/roto/8.bmp", "no es una imagen")
        elegir(ventana, "amarillo")
        elegir(ventana, "roto")
        ventana.Button2.PerformClick()
        Assert.Equal("amarillo", ctema)
    End Sub

    <Fact>
    Public Sub InstalaUnTema()
        Dim ventana As Temas = abrir("amarillo")
        Dim fuente As String = copiartema(carpeta(), "verde")
        IO.File.WriteAllText(fuente & "/verde.nut", "")

        Assert.Equal("Tema instalado", instalar(ventana, fuente & "/verde.nut")(1))
        Assert.Equal(11, IO.Directory.GetFiles(Module1.path & "/temas/verde").Length)
        Assert.Contains("verde", ventana.lvtema.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
        ventana.Close()
    End Sub

    <Fact>
    Public Sub NoInstalaUnTemaIncompletoNiRepetido()
        Dim ventana As Temas = abrir("amarillo")
        Dim fuente As String = copiartema(carpeta(), "amarillo")
        IO.File.WriteAllText(fuente & "/amarillo.nut", "")
        IO.File.WriteAllText(fuente & "/roto.nut", "")

        ' A theme named like one already installed is refused. With m.png gone from its source
        ' folder, roto.nut is refused as not valid, no roto folder is made and the list keeps its
        ' single item.
        Assert.Equal("No se puede instalar", instalar(ventana, fuente & "/amarillo.nut")(1))

        IO.File.Delete(fuente & "/m.png")
        Assert.Equal("Tema no valido", instalar(ventana, fuente & "/roto.nut")(1))
        Assert.False(IO.Directory.Exists(Module1.path & "/temas/roto"))
        Assert.Equal(1, ventana.lvtema.Items.Count)
        ventana.Close()
    End Sub
End Class
