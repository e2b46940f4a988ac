' Lists scheduled notes stored as "nota*" files in the notasuno folder under ruta2, lets the user
' add one (title, rich text, date) and delete the selected one, and formats the text through a
' toolbar. The form's Load event, each save and each successful delete all call rellenar, which
' clears the list and rebuilds it from disk. sabeboton keeps the toolbar's pushed states in step
' with the text box after every selection change or formatting action.
Imports System.IO

Public Class progavisos
    Inherits System.Windows.Forms.Form

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Only the date part of the picker is saved. The list is then rebuilt from disk rather
        ' than from these fields, and the inputs are cleared for the next note.
        Guardar(ruta2 & "\notasuno\", contador, True, Me.txttitulo.Text, txttexto.Rtf, ctema, cleft, ctop, copacidad, True, True, Me.fecha.Value.Date, "no", False, cancho, calto)
        sumacont()
        Me.rellenar(ruta2 & "\notasuno\")
        Me.txttitulo.Text = ""
        Me.txttexto.Text = ""
    End Sub
    ''' <summary>
    ''' Each file is read in a fixed order: fourteen single-line fields, then the rest of the file
    ''' as the body. A line out of place makes its conversion throw and sends control to the Catch.
    ''' </summary>
    Sub rellenar(ByVal pathdb)
        Me.lista.Items.Clear()
        ' n is the index of the last item added, so SubItems attach to that row; x can't be used
        ' because skipped files leave gaps. With three files where the second is skipped, the
        ' third file has x = 2 but n = 1.
        Dim n As Integer = -1
        Dim x As Integer
        Dim vis As Boolean
        Dim fechaa As Date
        Dim numero As Integer
        Dim ultimafecha As String
        Dim texto As String
        Dim cuerpo As String
        Dim titulo As String
        Dim countno As Integer
        Dim eleft As Integer
        Dim etop As Integer
        Dim maxiono, mino As Boolean
        Dim archivo As Boolean
        Dim nancho As Integer
        Dim nalto As Integer

        Dim st As FileStream
        Dim archivos() As String = Directory.GetFiles(pathdb, "nota*")
        For x = 0 To archivos.Length - 1
            st = New FileStream(archivos(x), FileMode.Open)
            Dim reader As New StreamReader(st)

            ' A file with a bad line is not listed, as the fields not yet read still hold the
            ' previous file's values.
            Try
                numero = CInt(reader.ReadLine)
                vis = CBool(reader.ReadLine)
                titulo = reader.ReadLine
                texto = reader.ReadLine
                eleft = CInt(reader.ReadLine)
                etop = CInt(reader.ReadLine)
                countno = CInt(reader.ReadLine)
                mino = CBool(reader.ReadLine)
                maxiono = CBool(reader.ReadLine)
                fechaa = CDate(reader.ReadLine)
                ultimafecha = reader.ReadLine
                archivo = CBool(reader.ReadLine)
                nancho = CInt(reader.ReadLine)
                nalto = CInt(reader.ReadLine)
                cuerpo = reader.ReadToEnd

            Catch
                ' Clearing ultimafecha makes the "no" test below fail, so that file is left out.
                ultimafecha = Nothing
            End Try

            reader.Close()
            st.Close()

            ' A file is listed only if its eleventh line is exactly "no" and its ninth line reads
            ' as True. Its columns are number, title and date.
            If ultimafecha = "no" Then
                If maxiono Then
                    n = n + 1
                    Me.lista.Items.Add(numero)
                    Me.lista.Items(n).SubItems.Add(titulo)
                    Me.lista.Items(n).SubItems.Add(CStr(fechaa))
                End If
            End If
        Next
        ' Button4 starts a delete, so it is disabled while the list is empty.
        If lista.Items.Count = 0 Then
            Button4.Enabled = False
        Else : Button4.Enabled = True
        End If
        ' These resets touch only locals at the end of the call and do not change what is listed.
        numero = 0
        vis = False
        titulo = Nothing
        cuerpo = Nothing
        texto = Nothing
        eleft = 0
        etop = 0
        countno = 0
        mino = False
        maxiono = False
        fechaa = Nothing
        ultimafecha = Nothing
        archivo = Nothing
        nancho = 0
        nalto = 0
        archivos = Nothing
    End Sub

    Private Sub progavisos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.rellenar(ruta2 & "\notasuno\")
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' The first selected row's text is the number read from the file's first line, and it is
        ' passed to borrar as the key. Any exception from the conversion, borrar or rellenar is
        ' discarded without a message.
        If Me.lista.SelectedItems.Count <> 0 Then
            Dim resp As MsgBoxResult = MsgBox("Está seguro que desea borrar esta nota programada", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Borrar")
            If resp = MsgBoxResult.Yes Then
                Try
                    borrar(ruta2 & "\notasuno\", CInt(Me.lista.SelectedItems.Item(0).Text))
                    Me.rellenar(ruta2 & "\notasuno\")
                Catch
                End Try
            End If
        End If
    End Sub

    Private Sub txttexto_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txttexto.SelectionChanged
        Me.sabeboton()
    End Sub
    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        ' Indices with no Case here (3, 5 and any above 7) do nothing.
        Select Case Me.ToolBar1.Buttons.IndexOf(e.Button)

            Case 0
                Me.txttexto.SelectionAlignment = HorizontalAlignment.Left
                Me.sabeboton()
            Case 1
                Me.txttexto.SelectionAlignment = HorizontalAlignment.Center
                Me.sabeboton()
            Case 2
                Me.txttexto.SelectionAlignment = HorizontalAlignment.Right
                Me.sabeboton()
            Case 4
                If Me.txttexto.SelectionBullet = True Then
                    Me.txttexto.SelectionBullet = False
                    Me.sabeboton()
                Else
                    Me.txttexto.SelectionBullet = True
                    Me.sabeboton()
                End If
            Case 6
                ' The chosen font or colour is applied only when the dialog returns OK; sabeboton
                ' is not called for these two cases.
                If Me.df.ShowDialog = DialogResult.OK Then
                    Me.txttexto.SelectionFont = Me.df.Font
                End If
            Case 7
                If Me.dc.ShowDialog = DialogResult.OK Then
                    Me.txttexto.SelectionColor = Me.dc.Color
                End If
        End Select

    End Sub

    ''' <summary>
    ''' The three alignment buttons act as a group with exactly one pushed, matching the selection.
    ''' If the alignment matches none of the three, their states are left as they were. Button 4
    ''' mirrors whether the selection is bulleted.
    ''' </summary>
    Sub sabeboton()
        If Me.txttexto.SelectionAlignment = HorizontalAlignment.Left Then
            Me.ToolBar1.Buttons(0).Pushed = True
            Me.ToolBar1.Buttons(1).Pushed = False
            Me.ToolBar1.Buttons(2).Pushed = False
        ElseIf Me.txttexto.SelectionAlignment = HorizontalAlignment.Center Then
            Me.ToolBar1.Buttons(0).Pushed = False
            Me.ToolBar1.Buttons(1).Pushed = True
            Me.ToolBar1.Buttons(2).Pushed = False
        ElseIf Me.txttexto.SelectionAlignment = HorizontalAlignment.Right Then
            Me.ToolBar1.Buttons(0).Pushed = False
            Me.ToolBar1.Buttons(1).Pushed = False
            Me.ToolBar1.Buttons(2).Pushed = True
        End If
        If Me.txttexto.SelectionBullet = True Then
            Me.ToolBar1.Buttons(4).Pushed = True
        Else : Me.ToolBar1.Buttons(4).Pushed = False
        End If
    End Sub

End Class
