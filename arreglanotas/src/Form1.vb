Partial Public Class Form1

    Public Sub New()
    MyBase.New()

    'El Diseñador de Windows Forms requiere esta llamada.
    InitializeComponent()

    'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim proc As Process
        Dim procs As Process()
        Dim path As String
        procs = System.Diagnostics.Process.GetProcesses
        Dim i As Integer
        For i = 0 To procs.Length - 1
            proc = procs(i)
            If proc.ProcessName = "notasunodos" Then
                MsgBox("Se está ejecutando una versión anterior de NOTASuno, " & vbNewLine & _
                        "el programa de instalación la cerrará", MsgBoxStyle.Information, "NOTASuno")
                ' Exit For: only the first process with this name is closed.
                proc.Kill()
                Exit For
            End If
        Next

        'Actualizo los datos a la versión 2.4
        path = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
        If IO.Directory.Exists(path & "\notasuno") Then
            ' The marker file records that the notes are already in the 2.4 format, so the rewrite
            ' runs only once.
            If Not IO.File.Exists(path & "\notasuno\2.4.ver") Then
                cargadb(path & "\notasuno")
            End If
        End If
        Me.Close()
    End Sub

    Public Sub cargadb(ByVal pathdb As String)
        Dim i, llave As Integer
        Dim nota As String
        Dim notas() As String
        Dim st As IO.FileStream
        Dim lector As IO.StreamReader
        Dim writer As IO.StreamWriter

        'Actualizo todas las notas existentes
        notas = IO.Directory.GetFiles(pathdb, "nota*")
        For i = 0 To notas.Length - 1
            'Leo y obtengo los datos de la última versión
            st = New IO.FileStream(notas(i), IO.FileMode.Open)
            lector = New IO.StreamReader(st)
            Try
                llave = CInt(lector.ReadLine)
                nota = lector.ReadToEnd
            Catch
                ' A note that can't be read is left as it is, not rewritten with another note's data.
                lector.Close()
                st.Close()
                Continue For
            End Try

            ' The file must be released before it is reopened with Create, which empties it.
            lector.Close()
            st.Close()

            'Escribo los datos de la versión actual
            st = New IO.FileStream(notas(i), IO.FileMode.Create)
            writer = New IO.StreamWriter(st)

            Try
                ' New layout: the key on line one, False on line two, then the note text
                ' unchanged.
                writer.WriteLine(llave)
                writer.WriteLine(False)
                writer.Write(nota)
            Catch
            End Try

            writer.Close()
            st.Close()

        Next

        'Pongo la marca de que es la versión actual
        Try
            ' The marker is written only after every note is rewritten. If it cannot be created,
            ' End stops the whole program.
            st = New IO.FileStream(pathdb & "\2.4.ver", IO.FileMode.Create)
            st.Close()
        Catch
            MsgBox("No se puede escribir en la carpeta de datos de NOTASuno", MsgBoxStyle.Critical)
            End
        End Try

        llave = Nothing
        nota = Nothing
        notas = Nothing
    End Sub

End Class
