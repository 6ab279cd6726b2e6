' Defines drawable shapes, their typed collection and the layer ordering used when painting them.
' Each Shape wraps a GraphicsPath together with colors, text, a layer and a visibility flag. A
' shape whose colors are left empty uses the pen and brush from DrawSettings instead.
' ShapeCollection.GetShapesByLayer sorts its list with ShapeLayerComparer, so callers paint from
' the lowest layer upward.
Imports System.Drawing.Drawing2D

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

    ''' <summary>
    ''' ArrayList.Sort is not stable, so shapes on the same layer may change their relative order on
    ''' each call. The sort also reorders the collection itself, which shifts the indexes seen
    ''' through Item.
    ''' </summary>
    Public Function GetShapesByLayer() As Shape()
        InnerList.Sort(New ShapeLayerComparer())
        Return CType(InnerList.ToArray(GetType(Shape)), Shape())
    End Function

End Class

Public Class Shape

#Region "Vars Privadas"
    Public GraphicsPath As GraphicsPath
    Public Text As String
    Public Visible As Boolean = True
    Public ForeColor As Color
    Public BorderColor As Color
    Public Locked As Boolean
    Public Key As String
    Public Layer As Integer
    Public BackColor As Color
    Friend VarText As String
#End Region

#Region "Constructor"
    Public Sub New()
    End Sub

    Public Sub New(ByVal pData As PathData)
        PathData = pData
    End Sub

    Public Sub New(ByVal gPath As GraphicsPath)
        Me.GraphicsPath = gPath
    End Sub
#End Region

#Region "Propiedades"
    ''' <summary>
    ''' The setter builds a fresh GraphicsPath from the points and types, replacing any earlier
    ''' path.
    ''' </summary>
    Public Property PathData() As System.Drawing.Drawing2D.PathData
        Get
            Return GraphicsPath.PathData
        End Get
        Set(ByVal Value As System.Drawing.Drawing2D.PathData)
            GraphicsPath = New System.Drawing.Drawing2D.GraphicsPath(Value.Points, Value.Types)
        End Set
    End Property

    ''' <summary>
    ''' The ARGB form lets the color travel as a single integer, for example red is -65536 and reads
    ''' back as red. A value of 0 is ignored, so an empty color, whose ToArgb is 0, stays empty when
    ''' it is written back.
    ''' </summary>
    Public Property ForeColorToInt() As Integer
        Get
            Return ForeColor.ToArgb
        End Get
        Set(ByVal Value As Integer)
            If Value Then
                ForeColor = Color.FromArgb(Value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same ARGB round trip and the same rule that 0 is ignored as ForeColorToInt.
    ''' </summary>
    Public Property BorderColorToInt() As Integer
        Get
            Return BorderColor.ToArgb
        End Get
        Set(ByVal Value As Integer)
            If Value Then
                BorderColor = Color.FromArgb(Value)
            End If
        End Set
    End Property
#End Region

#Region "Métodos"
    ''' <summary>
    ''' This overload works out the default font height itself and then delegates to the full Paint.
    ''' </summary>
    Friend Sub Paint(ByVal grf As System.Drawing.Graphics, ByVal sttngs As DrawSettings)
        Paint(grf, sttngs, sttngs.DefaultFont.GetHeight(grf))
    End Sub

    ''' <summary>
    ''' The pen and brush created from the shape's own colors are disposed here, while the
    ''' DrawSettings defaults are left for their owner to dispose.
    ''' </summary>
    Friend Sub Paint(ByVal grf As System.Drawing.Graphics, ByVal sttngs As DrawSettings, ByVal DefaultFontHeight As Single)
        Dim rect As RectangleF = GraphicsPath.GetBounds
        Dim SBrush As SolidBrush

        Dim pn As Pen
        If BorderColor.IsEmpty Then
            pn = sttngs.DefaultPen
        Else
            pn = New Pen(BorderColor, sttngs.DefaultPenWidth)
        End If

        grf.DrawPath(pn, GraphicsPath)
        If Not BorderColor.IsEmpty Then pn.Dispose()
        If Not BackColor.Equals(Color.Empty) Then
            Using bb As New SolidBrush(BackColor)
                grf.FillPath(bb, GraphicsPath)
            End Using
        End If
        If Locked Then
        End If

        If ForeColor.IsEmpty Then
            SBrush = sttngs.DefaultBrush
        Else
            SBrush = New SolidBrush(ForeColor)
        End If


        ' The text is centered both ways in the path's bounding rectangle, and NoClip and NoWrap
        ' let long text run past the rectangle instead of wrapping.
        Dim sf As New System.Drawing.StringFormat
        sf.LineAlignment = StringAlignment.Center
        sf.Alignment = StringAlignment.Center
        sf.FormatFlags = sf.FormatFlags Or StringFormatFlags.NoClip Or StringFormatFlags.NoWrap

        Dim sValue As String = Text
        ' A non-empty VarText is added as a second line under Text.
        If Len(VarText) Then
            sValue &= vbCrLf & VarText
        End If
        grf.DrawString(sValue, sttngs.DefaultFont, SBrush, rect, sf)
        If Not ForeColor.IsEmpty Then SBrush.Dispose()
        sf.Dispose()
    End Sub
#End Region

End Class


Public Class ShapeLayerComparer
    Implements System.Collections.IComparer

    ''' <summary>
    ''' Orders shapes by ascending Layer, and DirectCast requires both items to be Shapes.
    ''' </summary>
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        Return DirectCast(x, Shape).Layer.CompareTo(DirectCast(y, Shape).Layer)
    End Function
End Class
