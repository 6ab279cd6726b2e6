' Shows an image file either as the background of a panel or inside a picture box. TipoImagen
' chooses which control is visible and fills the form, and it must be set before Imagen and
' ModoImagen because both read MTipoImagen. The file is copied into memory and closed, so the
' displayed image comes from a MemoryStream. ModoImagen passes its number to the layout or size
' mode of whichever control is active.
Imports System.IO
Public Class FrmPreviewImage

    Private MTipoImagen As Boolean

    Public WriteOnly Property Imagen() As String

        Set(ByVal value As String)

            Dim Imagen As New FileStream(value, FileMode.Open, FileAccess.Read)
            Try
                ' The length is used as the upper bound, so the array is one byte longer than the
                ' file, and only the first Length bytes are filled.
                Dim Buffer(CInt(Imagen.Length)) As Byte
                Imagen.Read(Buffer, 0, CInt(Imagen.Length))
                ' The memory stream is not closed here, because an image made by Image.FromStream
                ' needs its stream to stay open.
                Dim ImagenMemoria As New MemoryStream(Buffer)

                Select Case MTipoImagen
                    Case False
                        PnlImage.BackgroundImage = Image.FromStream(ImagenMemoria)
                    Case True
                        PicPreview.Image = Image.FromStream(ImagenMemoria)
                End Select

            Finally
                Imagen.Close()
            End Try
        End Set
    End Property

    ' imagen por panel = false , pic = true
    Public WriteOnly Property TipoImagen() As Boolean
        Set(ByVal value As Boolean)
            MTipoImagen = value
            Select Case value
                Case False
                    PnlImage.Visible = True
                    PnlImage.Dock = DockStyle.Fill
                    PicPreview.Visible = False
                    PicPreview.Dock = DockStyle.None
                Case True
                    PnlImage.Visible = False
                    PnlImage.Dock = DockStyle.None
                    PicPreview.Visible = True
                    PicPreview.Dock = DockStyle.Fill
            End Select
            ' Necesario traer el boton al frente para solventar el bug de que desaparecia. 14-1017
            BtnCerrar.BringToFront()
        End Set
    End Property

    Public WriteOnly Property ModoImagen() As Int32
        Set(ByVal value As Int32)
            Select Case MTipoImagen
                Case False
                    ' The number is taken as an ImageLayout for the panel or a PictureBoxSizeMode
                    ' for the picture box; for example, 4 means Zoom in both.
                    PnlImage.BackgroundImageLayout = value
                Case True
                    PicPreview.SizeMode = value
            End Select
        End Set
    End Property

    Private Sub FrmPreviewImage_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' The maximize box is enabled again each time the form is activated.
        Me.MaximizeBox = True
    End Sub

    Private Sub BtnCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCerrar.Click
        Me.Close()
    End Sub


End Class
