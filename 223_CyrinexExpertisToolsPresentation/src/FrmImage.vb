''' <summary>
''' Shows an image action of the presentation: the image file (ImagePath) full screen, sized as the
''' action says (ImageMode, a PictureBoxSizeMode), for the action's seconds (Time); then it closes
''' and the presentation goes on with the next action.
''' </summary>
Public Class FrmImage

    Public WriteOnly Property ImagePath() As String
        Set(ByVal value As String)
            ' The image is read from a copy in memory, so the file is not kept open.
            Using fichero As New IO.FileStream(value, IO.FileMode.Open, IO.FileAccess.Read)
                Dim buffer(CInt(fichero.Length) - 1) As Byte
                fichero.Read(buffer, 0, buffer.Length)
                PicImage.Image = Image.FromStream(New IO.MemoryStream(buffer))
            End Using
        End Set
    End Property

    Public WriteOnly Property ImageMode() As Integer
        Set(ByVal value As Integer)
            PicImage.SizeMode = CType(value, PictureBoxSizeMode)
        End Set
    End Property

    ''' <summary>Seconds the image is shown: 5 gives 5000 ms.</summary>
    Public WriteOnly Property Time() As Integer
        Set(ByVal value As Integer)
            TimerImage.Interval = value * 1000
        End Set
    End Property

    Private Sub TimerImage_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerImage.Tick
        ' Stopped first so it cannot tick again while the form closes.
        TimerImage.Enabled = False
        Me.Close()
    End Sub

End Class
