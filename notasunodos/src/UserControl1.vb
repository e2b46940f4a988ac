Namespace controlnota
    ''' <summary>
    ''' The preview note of Temas: with tema set to a theme folder ending in "\", it shows that
    ''' theme over its BackColor; with Nothing it is plain.
    ''' </summary>
    Public Class UserControl1
        Inherits System.Windows.Forms.UserControl

        Private _tema As String
        ' 1.bmp to 8.bmp, the frame clockwise from the top-left corner, then the close button c.png.
        Private imagenes() As Image

        Public Property tema() As String
            Get
                Return _tema
            End Get
            Set(ByVal value As String)
                Dim nuevas() As Image = Nothing
                If value IsNot Nothing Then
                    nuevas = New Image(8) {}
                    For i As Integer = 0 To 7
                        nuevas(i) = Image.FromFile(IO.Path.GetFullPath(value & (i + 1) & ".bmp"))
                    Next
                    nuevas(8) = Image.FromFile(IO.Path.GetFullPath(value & "c.png"))
                End If
                _tema = value
                ' The images of the previous theme are released.
                If imagenes IsNot Nothing Then
                    For Each vieja As Image In imagenes
                        vieja.Dispose()
                    Next
                End If
                imagenes = nuevas
                Me.Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If imagenes Is Nothing Then Exit Sub
            Dim w As Integer = Me.Width
            Dim h As Integer = Me.Height
            Dim g As Graphics = e.Graphics
            ' Stretched pieces keep their own pixels, unblended with their surroundings.
            g.InterpolationMode = Drawing2D.InterpolationMode.NearestNeighbor
            ' Corners at their own size.
            g.DrawImage(imagenes(0), 0, 0, imagenes(0).Width, imagenes(0).Height)
            g.DrawImage(imagenes(2), w - imagenes(2).Width, 0, imagenes(2).Width, imagenes(2).Height)
            g.DrawImage(imagenes(4), w - imagenes(4).Width, h - imagenes(4).Height, imagenes(4).Width, imagenes(4).Height)
            g.DrawImage(imagenes(6), 0, h - imagenes(6).Height, imagenes(6).Width, imagenes(6).Height)
            ' Edges stretched between the corners.
            g.DrawImage(imagenes(1), imagenes(0).Width, 0, w - imagenes(0).Width - imagenes(2).Width, imagenes(1).Height)
            g.DrawImage(imagenes(3), w - imagenes(3).Width, imagenes(2).Height, imagenes(3).Width, h - imagenes(2).Height - imagenes(4).Height)
            g.DrawImage(imagenes(5), imagenes(6).Width, h - imagenes(5).Height, w - imagenes(6).Width - imagenes(4).Width, imagenes(5).Height)
            g.DrawImage(imagenes(7), 0, imagenes(0).Height, imagenes(7).Width, h - imagenes(0).Height - imagenes(6).Height)
            g.DrawImage(imagenes(8), w - imagenes(8).Width, 0, imagenes(8).Width, imagenes(8).Height)
        End Sub
    End Class
End Namespace
