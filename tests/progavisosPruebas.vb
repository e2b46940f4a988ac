''' <summary>
''' Drives the note form progavisos over a fresh note folder. Notes are either written straight with
''' Guardar and loaded with rellenar, or added through the title and text boxes and Button1.
''' Assertions read the list's columns, the note files line by line in Guardar's order and the text
''' box's formatting. The last test runs notas.Main itself, answering Temas and progavisos through
''' responder.
''' </summary>
Public Class progavisosPruebas
    Private carpetanotas As String

    ''' <summary>
    ''' A fresh note folder, and contador set as the program's start sets it.
    ''' </summary>
    Private Function abrir() As progavisos
        ruta2 = carpeta()
        carpetanotas = ruta2 & "/notasuno/"
        IO.Directory.CreateDirectory(carpetanotas)
        ' contador is module state that earlier tests moved on, so it goes back to 0. sumacont
        ' then stops at the first number with no note file, which is 1 in an empty folder.
        contador = 0
        sumacont()
        Dim ventana As New progavisos
        ventana.Show()
        Return ventana
    End Function

    Private Sub anadir(ByVal ventana As progavisos, ByVal titulo As String)
        ventana.txttitulo.Text = titulo
        ventana.txttexto.Text = "leche"
        ventana.Button1.PerformClick()
    End Sub

    <Fact>
    Public Sub ListaSoloLasPendientes()
        Dim ventana As progavisos = abrir()
        Assert.False(ventana.Button4.Enabled)

        ' Only note 1 may be listed: note 2's ultimafecha is not "no" and note 3's maxiono is
        ' False. Button4 starts disabled on the empty list and must be enabled once a row shows.
        Guardar(carpetanotas, 1, True, "Pendiente", "", "amarillo", 0, 0, 10, True, True, #12/24/2026#, "no", False, 0, 0)
        Guardar(carpetanotas, 2, True, "Ya avisada", "", "amarillo", 0, 0, 10, True, True, #12/24/2026#, "12/24/2026", False, 0, 0)
        Guardar(carpetanotas, 3, True, "Sin aviso", "", "amarillo", 0, 0, 10, True, False, #12/24/2026#, "no", False, 0, 0)
        ventana.rellenar(carpetanotas)

        Assert.Equal(1, ventana.lista.Items.Count)
        Assert.Equal("Pendiente", ventana.lista.Items(0).SubItems(1).Text)
        Assert.Equal(CStr(#12/24/2026#), ventana.lista.Items(0).SubItems(2).Text)
        Assert.True(ventana.Button4.Enabled)
        ventana.Close()
    End Sub

    <Fact>
    Public Sub AnadeDosNotas()
        ctema = "amarillo"
        Dim ventana As progavisos = abrir()
        ' Both notes take this date; after each add the title and text boxes must be empty again.
        ventana.fecha.Value = #12/24/2026 3:00:00 PM#
        anadir(ventana, "Compra")
        anadir(ventana, "Medico")

        Assert.Equal(2, ventana.lista.Items.Count)
        Assert.Equal("", ventana.txttitulo.Text)
        Assert.Equal("", ventana.txttexto.Text)
        Dim lineas() As String = IO.File.ReadAllLines(carpetanotas & "nota1")
        ' The first 14 lines follow Guardar's order, with tema taken from ctema, opacidad 10,
        ' ultimafecha "no" and size 0, 0. The body from the 15th line on is RTF spread over lines,
        ' so it is joined before searching.
        Assert.Equal(New String() {"1", "True", "Compra", "amarillo", "0", "0", "10", "True", "True", CStr(#12/24/2026#), "no", "False", "0", "0"}, lineas.Take(14).ToArray())
        Assert.StartsWith("{\rtf", lineas(14))
        Assert.Contains("leche", String.Join(vbNewLine, lineas.Skip(14)))
        Assert.Equal("Medico", IO.File.ReadAllLines(carpetanotas & "nota2")(2))
        ventana.Close()
    End Sub

    <Fact>
    Public Sub BorraSoloSiSeConfirma()
        Dim ventana As progavisos = abrir()
        anadir(ventana, "Compra")
        anadir(ventana, "Medico")
        ventana.lista.Items(0).Selected = True

        ' Each contestar answers the one confirmation that the next Button4 click opens. "No"
        ' keeps both notes; "Yes" removes nota1 and its row, leaving Medico.
        contestar(Nothing, "No")
        ventana.Button4.PerformClick()
        Assert.Equal(2, ventana.lista.Items.Count)

        contestar(Nothing, "Yes")
        ventana.Button4.PerformClick()
        Assert.False(IO.File.Exists(carpetanotas & "nota1"))
        Assert.Equal(1, ventana.lista.Items.Count)
        Assert.Equal("Medico", ventana.lista.Items(0).SubItems(1).Text)
        ventana.Close()
    End Sub

    <Fact>
    Public Sub DaFormatoAlTexto()
        Dim ventana As progavisos = abrir()
        ventana.txttexto.Text = "leche"
        ventana.txttexto.SelectAll()
        Dim botones As ToolBar.ToolBarButtonCollection = ventana.ToolBar1.Buttons
        ' Buttons are pressed through the protected OnButtonClick, since a ToolBarButton has no
        ' PerformClick. Buttons 0 to 2 must behave as one group, where pressing one releases the
        ' others.
        Dim pulsar = Sub(i As Integer) lanzar(ventana.ToolBar1, "OnButtonClick", New ToolBarButtonClickEventArgs(botones(i)))

        pulsar(1)
        Assert.Equal(HorizontalAlignment.Center, ventana.txttexto.SelectionAlignment)
        Assert.True(botones(1).Pushed And Not botones(0).Pushed)
        pulsar(2)
        Assert.Equal(HorizontalAlignment.Right, ventana.txttexto.SelectionAlignment)
        Assert.True(botones(2).Pushed And Not botones(1).Pushed)
        pulsar(0)
        Assert.Equal(HorizontalAlignment.Left, ventana.txttexto.SelectionAlignment)
        Assert.True(botones(0).Pushed And Not botones(2).Pushed)
        ' Mono's RichTextBox keeps no bullets, so the button only has to show what the text holds.
        pulsar(4)
        Assert.Equal(ventana.txttexto.SelectionBullet, botones(4).Pushed)

        ' Buttons 6 and 7 each open a dialog that contestar answers with OK; the selection must
        ' then carry size 14 and red, the values set just before each press.
        ventana.df.Font = New Font(ventana.txttexto.Font.FontFamily, 14)
        contestar(Nothing, "OK")
        pulsar(6)
        Assert.Equal(14, ventana.txttexto.SelectionFont.Size)
        ventana.dc.Color = Color.Red
        contestar(Nothing, "OK")
        pulsar(7)
        Assert.Equal(Color.Red.ToArgb(), ventana.txttexto.SelectionColor.ToArgb())
        ventana.Close()
    End Sub

    <Fact>
    Public Sub UnaNotaNuevaNoPisaOtra()
        Dim ventana As progavisos = abrir()
        ' Notes of an earlier run, with a gap at 2.
        Guardar(carpetanotas, 1, True, "Una", "", "", 0, 0, 10, True, True, Today, "no", False, 0, 0)
        Guardar(carpetanotas, 3, True, "Tres", "", "", 0, 0, 10, True, True, Today, "no", False, 0, 0)
        ' Counting again after the files exist stops contador at 2, the gap: 1 exists and 2 does
        ' not. Dos fills nota2, and Cuatro must skip past the existing nota3 to nota4 instead of
        ' overwriting it.
        contador = 0
        sumacont()

        anadir(ventana, "Dos")
        anadir(ventana, "Cuatro")

        Assert.Equal("Dos", IO.File.ReadAllLines(carpetanotas & "nota2")(2))
        Assert.Equal("Tres", IO.File.ReadAllLines(carpetanotas & "nota3")(2))
        Assert.Equal("Cuatro", IO.File.ReadAllLines(carpetanotas & "nota4")(2))
        ventana.Close()
    End Sub

    <Fact>
    Public Sub ElInicioGuardaConElTemaElegido()
        Dim datos As String = carpeta()
        Module1.path = datos
        copiartema(datos & "/temas", "amarillo")
        ' Both handlers are queued before Main, whose ShowDialog and Application.Run supply the
        ' message loops that fire their timers. Closing progavisos lets Application.Run return.
        responder(Of Temas)(Sub(eleccion)
                                elegir(eleccion, "amarillo")
                                eleccion.Button2.PerformClick()
                            End Sub)
        responder(Of progavisos)(Sub(ventana)
                                     anadir(ventana, "Compra")
                                     ventana.Close()
                                 End Sub)

        ' As in a new process.
        contador = 0
        ' With ctema cleared, the theme in nota1's fourth line can only come from the choice made
        ' in Temas.
        ctema = Nothing
        notas.Main()

        Assert.Equal("amarillo", IO.File.ReadAllLines(datos & "/notasuno/nota1")(3))
    End Sub
End Class
