' Lists the theme folders found under the temas folder of path, lets the user preview one and pick
' it, and installs new themes from the folder that holds a .nut file. rellenar builds the list on
' load and again after each install. A click on an item points notatema.tema at that folder, sets
' notatema's background from its 8.bmp and stores the name in seltema. The accept button hands
' seltema to ctema, while the cancel button only closes, so it does not undo a preview already
' applied to notatema.
Imports System.IO
Public Class Temas

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Name of the last item whose preview loaded; it stays Nothing until then, so accepting
    ''' without a click passes Nothing to ctema.
    ''' </summary>
    Private seltema As String

    Private Sub Temas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        rellenar()
    End Sub

    Public Sub rellenar()
        ' Clear removes the columns as well as the items, so adding the column again on every
        ' refresh never duplicates it.
        lvtema.Clear()
        lvtema.Columns.Add("Teas", Me.lvtema.Width - 25, HorizontalAlignment.Left)
        'Path recorrer
        Dim HallaDir() As String = Directory.GetDirectories(path & "\temas\")
        Dim a As Integer

        Try
            ' GetFileName drops the "\temas\" prefix to leave the folder name, whichever separator
            ' the system puts before it.
            For a = 0 To HallaDir.Length - 1
                ' Every item gets image index 0.
                lvtema.Items.Add(System.IO.Path.GetFileName(HallaDir(a)), 0)
            Next
        Catch
        End Try

        HallaDir = Nothing
        a = 0
    End Sub

    Private Sub lvtema_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvtema.Click
        Dim imagentema As Bitmap
        Try
            Dim lista As ListViewItem = lvtema.SelectedItems.Item(0)
            ' This is set before the bitmap loads, so a theme without a readable 8.bmp still
            ' changes notatema.tema, but it leaves seltema and the background as they were.
            notatema.tema = path & "\temas\" & lista.Text & "\"
            ' GetFullPath turns the "\" path into one that the system's image loader opens.
            imagentema = Bitmap.FromFile(System.IO.Path.GetFullPath(path & "\temas\" & lista.Text & "\" & "8.bmp"))
            ' The background takes the colour of the top-left pixel of 8.bmp.
            notatema.BackColor = imagentema.GetPixel(0, 0)
            ' Disposing right after the read frees the file, so the theme folder is not held open.
            imagentema.Dispose()
            seltema = lista.Text
        Catch
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ctema = seltema
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        With instema
            .Title = "Seleccione el archivo de tema"
            .Filter = "Fichero de Tema (*.nut)|*.nut"
            .InitialDirectory = 0
            .Multiselect = False
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim carpeta As String = System.IO.Path.GetDirectoryName(.FileName)
                Dim filen As String = System.IO.Path.GetFileName(.FileName)
                ' Drops the last four characters, the extension: "Azul.nut" gives "Azul", which
                ' becomes the theme's folder name.
                Dim solonombre As String = Mid(filen, 1, filen.Length - 4)
                If Directory.Exists(path & "\temas\" & solonombre) = True Then
                    MsgBox("Este tema ya existe, si está seguro que es distinto puede cambiar el nombre del archivo de tema.", MsgBoxStyle.Information, "No se puede instalar")
                Else
                    Try
                        ' All eleven image files must sit beside the chosen .nut, and the empty
                        ' Then branch lets the install go on. The .nut file itself is never
                        ' copied.
                        If File.Exists(carpeta & "\1.bmp") AndAlso File.Exists(carpeta & "\2.bmp") AndAlso File.Exists(carpeta & "\3.bmp") AndAlso File.Exists(carpeta & "\4.bmp") AndAlso File.Exists(carpeta & "\5.bmp") AndAlso File.Exists(carpeta & "\6.bmp") AndAlso File.Exists(carpeta & "\7.bmp") AndAlso File.Exists(carpeta & "\8.bmp") AndAlso File.Exists(carpeta & "\cf.bmp") AndAlso File.Exists(carpeta & "\c.png") AndAlso File.Exists(carpeta & "\m.png") Then
                        Else
                            MsgBox("No es una carpeta de tema valida", MsgBoxStyle.Exclamation, "Tema no valido")
                            Exit Sub
                        End If
                        ' File.Copy is called without overwrite, into a folder that the check
                        ' above requires to be new.
                        Directory.CreateDirectory(path & "\temas\" & solonombre)
                        File.Copy(carpeta & "\1.bmp", path & "\temas\" & solonombre & "\1.bmp")
                        File.Copy(carpeta & "\2.bmp", path & "\temas\" & solonombre & "\2.bmp")
                        File.Copy(carpeta & "\3.bmp", path & "\temas\" & solonombre & "\3.bmp")
                        File.Copy(carpeta & "\4.bmp", path & "\temas\" & solonombre & "\4.bmp")
                        File.Copy(carpeta & "\5.bmp", path & "\temas\" & solonombre & "\5.bmp")
                        File.Copy(carpeta & "\6.bmp", path & "\temas\" & solonombre & "\6.bmp")
                        File.Copy(carpeta & "\7.bmp", path & "\temas\" & solonombre & "\7.bmp")
                        File.Copy(carpeta & "\8.bmp", path & "\temas\" & solonombre & "\8.bmp")
                        File.Copy(carpeta & "\c.png", path & "\temas\" & solonombre & "\c.png")
                        File.Copy(carpeta & "\m.png", path & "\temas\" & solonombre & "\m.png")
                        File.Copy(carpeta & "\cf.bmp", path & "\temas\" & solonombre & "\cf.bmp")
                        MsgBox("Tema instalado", MsgBoxStyle.Information, "Tema instalado")
                        ' Refreshes the list so that the new theme can be picked straight away.
                        rellenar()
                    Catch
                        ' A copy that fails partway leaves no half-filled theme behind.
                        If Directory.Exists(path & "\temas\" & solonombre) Then Directory.Delete(path & "\temas\" & solonombre, True)
                        MsgBox("No se puede instalar el tema. Solo el Administrador puede instalar temas", MsgBoxStyle.Exclamation, "No se puede instalar")
                    End Try

                End If
            End If
        End With
    End Sub
End Class
