' The forms share Module1's state and one display, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module ayuda
    ' A new empty folder, with the application-data folder pointed at it.
    Function carpeta() As String
        Dim nueva As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(nueva)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", nueva)
        Return nueva
    End Function

    ' Copies the theme that ships with notasunodos to carpeta/nombre.
    Function copiartema(ByVal carpeta As String, ByVal nombre As String) As String
        Dim destino As String = IO.Path.Combine(carpeta, nombre)
        IO.Directory.CreateDirectory(destino)
        For Each archivo As String In IO.Directory.GetFiles(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "temas", "amarillo"))
            IO.File.Copy(archivo, IO.Path.Combine(destino, IO.Path.GetFileName(archivo)))
        Next
        Return destino
    End Function

    ' Once the message loop shows a form of type T, hands the newest such form to accion.
    Sub responder(Of T As Form)(ByVal accion As Action(Of T))
        Dim reloj As New Timer With {.Interval = 100}
        AddHandler reloj.Tick, Sub()
                                   Dim abiertas = Application.OpenForms.OfType(Of T)()
                                   If abiertas.Any() Then
                                       reloj.Stop()
                                       accion(abiertas.Last())
                                   End If
                               End Sub
        reloj.Start()
    End Sub

    ' Answers the next dialogs or message boxes, one button text each, in turn; nombre goes into
    ' a file dialog's name box. The list gets the caption of each one answered.
    Function contestar(ByVal nombre As String, ByVal ParamArray botones() As String) As List(Of String)
        Dim titulos As New List(Of String)
        Dim atender As Action = Nothing
        atender = Sub() responder(Of Form)(Sub(dialogo)
                                               titulos.Add(dialogo.Text)
                                               For Each caja As ComboBox In dialogo.Controls.OfType(Of ComboBox)()
                                                   If nombre IsNot Nothing AndAlso caja.GetType() Is GetType(ComboBox) Then caja.Text = nombre
                                               Next
                                               nombre = Nothing
                                               Dim boton As String = botones(titulos.Count - 1)
                                               dialogo.Controls.OfType(Of Button)().First(Function(b) b.Text = boton).PerformClick()
                                               If titulos.Count < botones.Length Then atender()
                                           End Sub)
        atender()
        Return titulos
    End Function

    ' Clicks the theme of that name in Temas' list.
    Sub elegir(ByVal ventana As Temas, ByVal nombre As String)
        ventana.lvtema.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = nombre).Selected = True
        lanzar(ventana.lvtema, "OnClick", EventArgs.Empty)
    End Sub

    ' Raises a control's event through its protected On... method, as a user's action does.
    Sub lanzar(ByVal control As Control, ByVal metodo As String, ByVal args As EventArgs)
        control.GetType().GetMethod(metodo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, New Object() {args})
    End Sub
End Module
