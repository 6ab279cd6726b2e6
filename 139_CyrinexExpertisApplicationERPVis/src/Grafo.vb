' Grafo keeps an optional background image and an ordered list of Shape outlines, and draws them
' onto a Graphics object supplied by the caller. The image comes either from a file path or from
' raw bytes. Shapes come from GraphicsPaths or are added through the Shapes collection. Paint
' draws the image at the origin, then each shape in list order as outline, fill, label and
' optional second text line, so later shapes cover earlier ones.
Option Strict On
Option Explicit On

Public Class Grafo
    Private mShapes As ShapeCollection
    Private mImage As Image
    Private mImageFile As String
    Private fnt As Font

    Sub New()
        mShapes = New ShapeCollection
        fnt = New Font("Verdana", 9)
    End Sub

    ''' <summary>
    ''' Each shape gets a new path rebuilt from the source path's points and types, so later edits
    ''' to the passed paths do not reach the shapes.
    ''' </summary>
    Sub New(ByVal Paths() As System.Drawing.Drawing2D.GraphicsPath)
        mShapes = New ShapeCollection
        fnt = New Font("Verdana", 9)

        For i As Integer = 0 To Paths.Length - 1
            mShapes.Add(New Shape(Paths(i).PathData))
        Next
    End Sub

    Public Property ImageFile() As String
        Get
            Return mImageFile
        End Get
        Set(ByVal Value As String)
            mImageFile = Value
            If System.IO.File.Exists(Value) Then
                If Not mImage Is Nothing Then mImage.Dispose()
                mImage = New System.Drawing.Bitmap(mImageFile)
            End If
        End Set
    End Property

    Public ReadOnly Property Shapes() As ShapeCollection
        Get
            Return mShapes
        End Get
    End Property


    Public Function GetImage() As Image
        Return mImage
    End Function

    Public Property ImageStream() As Byte()
        Get
            Dim ms As New System.IO.MemoryStream
            Dim bmp As New Bitmap(mImageFile)
            bmp.Save(ms, System.Drawing.Imaging.ImageFormat.Jpeg)
            bmp.Dispose()
            Return ms.ToArray
        End Get
        Set(ByVal Value As Byte())
            ' The stream is left open because Image.FromStream needs it for as long as the image
            ' is in use.
            Dim ms As New System.IO.MemoryStream(Value)
            mImage = Image.FromStream(ms)
        End Set
    End Property

    Public Sub Paint(ByVal grf As System.Drawing.Graphics)
        If Not mImage Is Nothing Then
            grf.DrawImage(mImage, 0, 0)
        End If

        Dim pn As New Pen(Color.Lime, 2)
        Dim sb As New SolidBrush(Cyrinex.Expertis.Engine.UI.Settings.LabelForeColor)
        Dim shapeColor As Color
        Dim AuxScaleX As Single = grf.Transform.Elements(0)
        ' Height of one text line in this font, used to place the variable text directly under the
        ' label.
        Dim sizf As SizeF = grf.MeasureString("|", fnt)
        Dim AuxScaleY As Single = sizf.Height

        For Each s As Shape In Shapes
            Dim bounds As RectangleF = s.GraphicsPath.GetBounds
            shapeColor = Color.FromArgb(s.BackColor)

            ' A zero ARGB value gets a thin black hairline instead of a 2-pixel outline in the
            ' shape's own color.
            If s.BackColor = 0 Then
                pn.Color = System.Drawing.Color.Black
                pn.Width = 0.1F
            Else
                pn.Color = shapeColor
                pn.Width = 2
            End If
            grf.DrawPath(pn, s.GraphicsPath)

            ' The fill is drawn after the outline and the text after both, so labels stay readable
            ' over the filled area.
            If Not shapeColor.Equals(Color.Empty) Then
                Using fill As New SolidBrush(shapeColor)
                    grf.FillPath(fill, s.GraphicsPath)
                End Using
            End If

            If s.Locked Then
            End If

            grf.DrawString(s.Text, fnt, sb, bounds.X, bounds.Y)

            ' Len treats Nothing as zero, so shapes whose variable text was never set skip the
            ' second line.
            If Len(s.GetVariableText()) <> 0 Then
                grf.DrawString(s.GetVariableText(), fnt, sb, bounds.X, bounds.Y + AuxScaleY)
            End If
        Next

        pn.Dispose()
        sb.Dispose()
    End Sub

End Class

Public Class ShapeCollection
    Inherits System.Collections.CollectionBase

    Default Public Overridable Property Item(ByVal index As Integer) As Shape
        Get
            Return CType(List.Item(index), Shape)
        End Get
        Set(ByVal Value As Shape)
            List.Item(index) = Value
        End Set
    End Property

    Public Overridable Function Add(ByVal value As Shape) As Integer
        Return List.Add(value)
    End Function

    Public Overridable Sub Remove(ByVal value As Shape)
        List.Remove(value)
    End Sub

End Class

Public Class Shape
    Public Text As String
    Public GraphicsPath As System.Drawing.Drawing2D.GraphicsPath
    Public Locked As Boolean
    Public Path, Key As String
    Public Type As Integer
    Public BackColor As Integer
    Private mVarText As String

    Sub New()
        ' New shapes default to opaque lime, so they are outlined and filled in lime until
        ' BackColor is changed.
        BackColor = Color.Lime.ToArgb()
    End Sub

    Sub New(ByVal pData As System.Drawing.Drawing2D.PathData)
        Me.New()
        PathData = pData
    End Sub

    Sub New(ByVal gPath As System.Drawing.Drawing2D.GraphicsPath)
        Me.New()
        GraphicsPath = gPath
    End Sub

    Public Property PathData() As System.Drawing.Drawing2D.PathData
        Get
            Return GraphicsPath.PathData
        End Get
        Set(ByVal Value As System.Drawing.Drawing2D.PathData)
            GraphicsPath = New System.Drawing.Drawing2D.GraphicsPath(Value.Points, Value.Types)
        End Set
    End Property

    Public Sub SetVariableText(ByVal Value As String)
        mVarText = Value
    End Sub

    Public Function GetVariableText() As String
        Return mVarText
    End Function

End Class
