' Holds a diagram made of one background image and a collection of shapes, and paints them onto a
' Graphics. The image comes either from a file through ImageFile or from bytes through
' ImageStream. Paint draws the image at the origin and then each visible shape in ascending layer
' order, so shapes on higher layers end up on top. XmlRoot with an empty namespace keeps the
' serialized root element free of a namespace.
Imports System.Drawing.Drawing2D
Imports System.Xml.Serialization
Imports System.IO


<XmlRoot(Namespace:="")> _
Public Class Grafo

    Private mShapes As New ShapeCollection()
    Private mImage As Image
    Private mImageFile As String

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Each path's points and types go into a new Shape whose PathData setter builds its own
    ''' GraphicsPath, so later edits to the passed paths do not reach the shapes.
    ''' </summary>
    Public Sub New(ByVal Paths() As System.Drawing.Drawing2D.GraphicsPath)
        Dim i As Integer
        For i = 0 To Paths.Length - 1
            mShapes.Add(New Shape(Paths(i).PathData))
        Next
    End Sub

    ''' <summary>
    ''' The name is stored even when no such file exists, and only an existing file replaces, and
    ''' disposes, the current image.
    ''' </summary>
    Public Property ImageFile() As String
        Get
            Return mImageFile
        End Get
        Set(ByVal Value As String)
            mImageFile = Value
            If File.Exists(Value) Then
                If Not mImage Is Nothing Then mImage.Dispose()
                mImage = New Bitmap(mImageFile)
            End If
        End Set
    End Property

    Public ReadOnly Property Shapes() As ShapeCollection
        Get
            Return mShapes
        End Get
    End Property

    Public Function GetImage() As System.Drawing.Image
        Return mImage
    End Function

    Public Property ImageStream() As Byte()
        Get
            ' Re-reads and JPEG-encodes the file named by ImageFile on every read, without using
            ' mImage.
            Dim photo As Byte()
            If Len(mImageFile) Then
                Dim ms As MemoryStream = New MemoryStream()
                Using image As Bitmap = New Bitmap(mImageFile)
                    image.Save(ms, System.Drawing.Imaging.ImageFormat.Jpeg)
                End Using
                photo = ms.ToArray
            Else

            End If
            Return photo
        End Get
        Set(ByVal Value As Byte())
            ' Decodes the bytes into mImage without changing ImageFile, and leaves the stream open
            ' because FromStream needs it.
            Dim ms As MemoryStream = New MemoryStream(Value)
            mImage = Image.FromStream(ms)
        End Set
    End Property


    Public Sub Paint(ByVal grf As System.Drawing.Graphics, ByVal sttngs As DrawSettings)
        If Not mImage Is Nothing Then
            grf.DrawImage(mImage, 0, 0)
        End If
        Dim zoome As Single = grf.Transform.Elements(0)
        Dim DefaultFontHeight As Single = sttngs.DefaultFont.GetHeight(grf)
        Dim shp As Shape
        ' GetShapesByLayer sorts the collection itself in place before it returns the array.
        Dim arrShapes() As Shape = Shapes.GetShapesByLayer
        For Each shp In arrShapes
            If shp.Visible Then
                shp.Paint(grf, sttngs, DefaultFontHeight)
            End If
        Next
    End Sub

End Class
