' Holds shared UI helpers for a Windows Forms drawing surface: a routine that pins a Janus panel
' group and selects one of its panels by caption, and a small vector-graphics model. Grafo owns a
' background image and a ShapeCollection of Shape objects, and is laid out for XmlSerializer, with
' shape geometry and colours exposed as plain properties. Grafo.Paint draws the image, then asks
' the collection for its shapes sorted by Layer and paints each visible one with the pens, brushes
' and font of a caller-supplied DrawSettings. MoveableControl is an abstract base control that
' users drag to move, resize from a bottom-right grip, or, once locked, drag-and-drop by name.
Option Compare Text

Imports System.Windows.Forms
Imports Janus.Windows.GridEX
Imports System.IO
Imports Microsoft.Office.Interop
Imports Janus.Windows.UI.Dock
Imports System.Xml.Serialization
Imports System.Drawing.Drawing2D

Module GeneralPanelAdicional

    'Nombre de paneles de panel adicional 
    Public Const cnDETALLEVINO As String = "Detalle Vinos"
    Public Const cnCONFIGURADOROPERACIONESPLANIFICADAS As String = "Configurador de Operaciones Planificadas"
    Public Const cnCONFIGURADOROPERACIONESREALES As String = "Configurador de Operaciones Reales"
    Public Const cnENTRADASUVA As String = "Gestión Entradas de UVA"
    Public Const cnVARIABLES As String = "Variables"

    ''' <summary>
    ''' Unhides the group (AutoHide = False) and selects the panel whose Text matches PANEL,
    ''' compared without regard to case because of Option Compare Text. Selection happens when
    ''' Forzar is True or the group was auto-hidden: Forzar False with AutoHide True turns Forzar on
    ''' and selects the panel, while Forzar False with the group already showing leaves the current
    ''' selection as it is. If no caption matches, nothing is selected.
    ''' </summary>
    Public Sub SeleccionarPanel(ByVal AdditionalPanel As UIPanelGroup, ByVal PANEL As String, ByVal Forzar As Boolean)

        If (Forzar OrElse Not AdditionalPanel.AutoHide) = False Then
            Forzar = True
            If (AdditionalPanel.AutoHide OrElse AdditionalPanel.SelectedPanel.Text = PANEL) = False Then
                Forzar = False
            End If
        End If
        AdditionalPanel.AutoHide = False
        For f As Integer = 0 To AdditionalPanel.Panels.Count - 1
            If (Forzar AndAlso AdditionalPanel.Panels(f).Text = PANEL) = True Then
                AdditionalPanel.SelectedPanel = AdditionalPanel.Panels(f)
                Exit For
            End If
        Next

    End Sub

End Module


''' <summary>
''' Empty XML namespace for the root when written by XmlSerializer; only the public read/write
''' properties and the Shapes collection take part, and Shapes is refilled through its Add method on
''' load.
''' </summary>
<XmlRoot([Namespace]:="")> _
Public Class Grafo

    Private mShapes As New ShapeCollection
    ''' <summary>
    ''' Image drawn behind the shapes; replaced by the ImageFile and ImageStream setters and handed
    ''' out as is by GetImage.
    ''' </summary>
    Private mImage As Image
    Private mImageFile As String
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Each shape gets a new GraphicsPath rebuilt from the path's points and types, not the passed
    ''' path object itself.
    ''' </summary>
    Public Sub New(ByVal Paths As GraphicsPath())
        For f As Integer = 0 To Paths.Length - 1
            mShapes.Add(New Shape(Paths(f).PathData))
        Next
    End Sub
    Public Property ImageFile() As String
        Get
            Return mImageFile
        End Get
        Set(ByVal Value As String)
            mImageFile = Value
            ' The path is stored even when no file exists there; in that case the previous image
            ' stays in place.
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
    Public Function GetImage() As Image
        Return mImage
    End Function
    ''' <summary>
    ''' Carries the image through XML as bytes. The getter reloads ImageFile from disk and
    ''' re-encodes it as JPEG on every read, so it reflects the file rather than an image set
    ''' through this setter, and it returns Nothing when ImageFile is Nothing or empty.
    ''' </summary>
    Public Property ImageStream() As Byte()
        Get
            If Len(mImageFile) Then
                Dim st As New MemoryStream
                Using b As New Bitmap(mImageFile)
                    b.Save(st, Imaging.ImageFormat.Jpeg)
                End Using
                Return st.ToArray
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal Value As Byte())
            ' The stream is left open because an Image made by FromStream needs its stream for as
            ' long as the image is used; ImageFile is not changed here.
            Dim st As New MemoryStream(Value)
            mImage = Image.FromStream(st)
        End Set
    End Property

    ''' <summary>
    ''' The DrawSettings pens, brushes and font are only borrowed and are not disposed here.
    ''' </summary>
    Public Sub Paint(ByVal grf As Graphics, ByVal sttngs As DrawSettings)
        If Not mImage Is Nothing Then
            grf.DrawImage(mImage, 0, 0)
        End If
        Dim mResolution As Single = grf.Transform.Elements(0)
        ' Font height is measured once for this Graphics and passed to every shape instead of each
        ' shape measuring it again.
        Dim mDefaultFontHeight = sttngs.DefaultFont.GetHeight(grf)

        ' Shapes come back in ascending Layer order, so a shape on layer 2 is drawn after, and
        ' therefore over, one on layer 1.
        Dim shps() As Shape = Shapes.GetShapesByLayer
        For Each shp As Shape In shps
            If shp.Visible Then
                shp.Paint(grf, sttngs, mDefaultFontHeight)
            End If
        Next
    End Sub
End Class

''' <summary>
''' Typed wrapper over CollectionBase that casts items to Shape; XmlSerializer reads and writes the
''' list through its Item and Add members.
''' </summary>
Public Class ShapeCollection
    Inherits System.Collections.CollectionBase

    Default Public Overridable Property Item(ByVal index As Integer) As Shape
        Get
            Return CType(MyBase.List(index), Shape)
        End Get
        Set(ByVal Value As Shape)
            MyBase.List(index) = Value
        End Set
    End Property

    Public Overridable Function Add(ByVal value As Shape) As Integer
        Return MyBase.List.Add(value)
    End Function 'Add

    Public Overridable Sub Remove(ByVal value As Shape)
        MyBase.List.Remove(value)
    End Sub 'Remove

    Public Function GetShapesByLayer() As Shape()
        ' Sorts the stored list itself, so after any paint the collection's index order is by
        ' Layer; ArrayList.Sort is not stable, so shapes sharing a layer may swap places.
        Me.InnerList.Sort(New ShapeLayerComparer)

        Return Me.InnerList.ToArray(GetType(Shape))

    End Function
End Class

Public Class Shape

    ''' <summary>
    ''' Outline geometry; it must be set, by a constructor or through PathData, before PathData is
    ''' read or Paint is called.
    ''' </summary>
    Friend GraphicsPath As System.Drawing.Drawing2D.GraphicsPath
    ''' <summary>
    ''' Text and the other Friend fields are not public, so XmlSerializer leaves them out; only
    ''' Locked, Key, Layer, PathData and the two colour integers are written, and Visible is True
    ''' again after loading.
    ''' </summary>
    Friend Text As String
    Friend Visible As Boolean = True
    Friend ForeColor As System.Drawing.Color
    Friend BorderColor As System.Drawing.Color
    Public Locked As Boolean
    Public Key As String
    Public Layer As Integer
    Friend BackColor As System.Drawing.Color
    ''' <summary>
    ''' Second line drawn under Text when it is not empty.
    ''' </summary>
    Friend VarText As String


    Public Sub New()
    End Sub

    Public Sub New(ByVal pData As PathData)
        PathData = pData
    End Sub
    Public Sub New(ByVal gPath As System.Drawing.Drawing2D.GraphicsPath)
        GraphicsPath = gPath
    End Sub
    ''' <summary>
    ''' Exposes geometry for serialization as point and type arrays; setting it replaces
    ''' GraphicsPath with a new path built from them.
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
    ''' Colour as an ARGB integer for XML. A value of 0 is ignored, which keeps an unset colour
    ''' unset: Color.Empty reads back as 0, and writing 0 leaves ForeColor empty so the default
    ''' brush is still used.
    ''' </summary>
    Public Property ForeColorToInt() As Integer
        Get
            Return ForeColor.ToArgb
        End Get
        Set(ByVal Value As Integer)
            If Value Then ForeColor = Color.FromArgb(Value)
        End Set
    End Property
    ''' <summary>
    ''' Same rule as ForeColorToInt: 0 leaves BorderColor as it was, so an empty border keeps using
    ''' the default pen.
    ''' </summary>
    Public Property BorderColorToInt() As Integer
        Get
            Return BorderColor.ToArgb
        End Get
        Set(ByVal Value As Integer)
            If Value Then BorderColor = Color.FromArgb(Value)
        End Set
    End Property
    ''' <summary>
    ''' Measures the default font itself, for callers painting a single shape.
    ''' </summary>
    Friend Sub Paint(ByVal grf As System.Drawing.Graphics, ByVal sttngs As DrawSettings)
        Paint(grf, sttngs, sttngs.DefaultFont.GetHeight(grf))
    End Sub
    ''' <summary>
    ''' Draws the outline, fills the interior with BackColor if set, then centres Text and any
    ''' VarText in the path's bounding box. Pens and brushes made here from the shape's own colours
    ''' are disposed afterwards; the defaults from DrawSettings are not.
    ''' </summary>
    Friend Sub Paint(ByVal grf As System.Drawing.Graphics, ByVal sttngs As DrawSettings, ByVal DefaultFontHeight As Single)
        Dim bounds As RectangleF = GraphicsPath.GetBounds
        Dim strng As String
        Dim frmt As StringFormat
        Dim br As SolidBrush
        Dim p As System.Drawing.Pen
        If BorderColor.IsEmpty Then
            p = sttngs.DefaultPen
        Else
            p = New Pen(BorderColor, sttngs.DefaultPenWidth)
        End If
        grf.DrawPath(p, Me.GraphicsPath)
        If Not BorderColor.IsEmpty Then p.Dispose()
        ' The fill is painted after the outline, so it lies over the inner part of the border
        ' line.
        If Not BackColor.Equals(Color.Empty) Then
            Using bb As New SolidBrush(BackColor)
                grf.FillPath(bb, GraphicsPath)
            End Using
        End If
        If Locked Then

        End If

        If ForeColor.IsEmpty Then br = sttngs.DefaultBrush Else br = New SolidBrush(ForeColor)
        frmt = New StringFormat
        frmt.LineAlignment = StringAlignment.Center
        frmt.Alignment = StringAlignment.Center
        ' NoWrap and NoClip keep each line on one row and let text longer than the bounds run past
        ' them instead of being cut.
        frmt.FormatFlags = frmt.FormatFlags Or StringFormatFlags.NoClip Or StringFormatFlags.NoWrap
        strng = Text
        ' Len of Nothing or an empty string is 0, which counts as False, so VarText adds a line
        ' only when it has characters.
        If Len(VarText) Then strng = strng & vbNewLine & VarText
        grf.DrawString(strng, sttngs.DefaultFont, br, bounds, frmt)
        If Not ForeColor.IsEmpty Then br.Dispose()
        frmt.Dispose()
    End Sub
End Class

''' <summary>
''' Orders shapes by ascending Layer; equal layers compare as 0.
''' </summary>
Public Class ShapeLayerComparer
    Implements System.Collections.IComparer

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        Return CType(x, Shape).Layer.CompareTo(CType(y, Shape).Layer)
    End Function

End Class

''' <summary>
''' Shared drawing resources owned by the caller; DefaultPenWidth sets the width of pens built from
''' a shape's BorderColor.
''' </summary>
Public Class DrawSettings
    Public DefaultPen As Pen
    Public DefaultPenWidth As Integer
    Public DefaultBrush As SolidBrush
    Public DefaultFont As Font
End Class

''' <summary>
''' Unlocked, a left drag moves the control and a drag from the bottom-right grip resizes it;
''' locked, a left press starts drag-and-drop carrying its Name. The overridden mouse handlers do
''' not call the base class, so the standard MouseEnter, MouseMove, MouseLeave and MouseDown events
''' are not raised, and MouseMoveCtrl and MouseLeaveCtrl serve instead.
''' </summary>
Public MustInherit Class MoveableControl
    Inherits System.Windows.Forms.Control
    Private mOver As Boolean
    Private mSelected As Boolean
    Private mLocked As Boolean
    ''' <summary>
    ''' True while a drag that started on the size grip is resizing rather than moving.
    ''' </summary>
    Private mGrip As Boolean
    ''' <summary>
    ''' Last pointer position in control coordinates, set on mouse down and, while resizing, on each
    ''' move.
    ''' </summary>
    Private mXI As Integer
    Private mYI As Integer
    ''' <summary>
    ''' Hit-test area of the size grip, rebuilt on each hovered, unlocked paint; until the first
    ''' such paint it is Nothing and no grip is detected.
    ''' </summary>
    Private SizeGripRgn As Region

    Public Delegate Sub MouseMoveCtrlEventHandler(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    Public Event MouseMoveCtrl As MouseMoveCtrlEventHandler
    Public Delegate Sub MouseLeaveCtrlEventHandler(ByVal sender As Object, ByVal e As EventArgs)
    Public Event MouseLeaveCtrl As MouseLeaveCtrlEventHandler

    Public Sub New()
        MyBase.New()
        MyBase.AllowDrop = True
        MyBase.SetStyle(ControlStyles.DoubleBuffer, True)
    End Sub
    ''' <summary>
    ''' A change is taken only while Locked is True; while unlocked the assignment is ignored.
    ''' </summary>
    Public Property Selected() As Boolean
        Get
            Return mSelected
        End Get
        Set(ByVal Value As Boolean)
            If mLocked Then
                mSelected = Value
                Invalidate()
            End If
        End Set
    End Property
    Public Property Locked() As Boolean
        Get
            Return mLocked
        End Get
        Set(ByVal Value As Boolean)
            mLocked = Value
        End Set
    End Property
    Protected Overrides Sub OnMouseEnter( _
    ByVal e As EventArgs)
        mOver = True
        Invalidate()
    End Sub
    Protected Overrides Sub OnMouseLeave( _
    ByVal e As EventArgs)
        mOver = False
        Invalidate()
        RaiseEvent MouseLeaveCtrl(Me, e)

    End Sub
    ''' <summary>
    ''' While moving, mXI and mYI stay fixed because the control moves with the pointer: grabbed at
    ''' (10,5) and dragged to (14,5), Left grows by 4 and the grabbed point is back at (10,5). While
    ''' resizing the origin stays put, so the anchor follows the pointer: from 100 to 104, Width
    ''' grows by 4 and the next step is measured from 104.
    ''' </summary>
    Protected Overrides Sub OnMouseMove( _
    ByVal e As MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Not mLocked Then
                If mGrip Then
                    Width = Width + e.X - mXI
                    Height = Height + e.Y - mYI
                    mXI = e.X
                    mYI = e.Y
                    Invalidate()
                Else
                    Left = Left + e.X - mXI
                    Top = Top + e.Y - mYI
                End If
            End If
        Else
            ' With no left button, only the cursor changes, to the diagonal arrows over the grip.
            If Not SizeGripRgn Is Nothing AndAlso SizeGripRgn.IsVisible(e.X, e.Y) Then
                Cursor = Cursors.SizeNWSE
            Else
                Cursor = Cursors.Default
            End If
        End If
        RaiseEvent MouseMoveCtrl(Me, e)
    End Sub

    Protected Overrides Sub OnMouseDown( _
    ByVal e As MouseEventArgs)
        ' Index 0 brings this control to the front of its parent's z-order; Parent must be set.
        Parent.Controls.SetChildIndex(Me, 0)
        If e.Button = Windows.Forms.MouseButtons.Left Then
            mXI = e.X
            mYI = e.Y
            ' DoDragDrop does not return until the drop ends, so the grip test below runs
            ' afterwards.
            If mLocked Then DoDragDrop(Name, DragDropEffects.All)

            If Not SizeGripRgn Is Nothing AndAlso SizeGripRgn.IsVisible(e.X, e.Y) Then
                mGrip = True
            Else
                mGrip = False
            End If

        End If
    End Sub
    Protected Overrides Sub OnDragOver( _
    ByVal drgevent As DragEventArgs)
        MyBase.OnDragOver(drgevent)
        ' Any drag over the control is shown as a move, which AllowDrop in the constructor makes
        ' possible.
        drgevent.Effect = DragDropEffects.Move
    End Sub
    ''' <summary>
    ''' Subclasses draw their content in PaintControlModel; the selection frame and hover marks are
    ''' drawn over it.
    ''' </summary>
    Protected Overrides Sub OnPaint( _
    ByVal e As PaintEventArgs)
        PaintControlModel(e)
        PaintControlDesign(e)
    End Sub
    Protected Overridable Sub PaintControlModel( _
    ByVal e As PaintEventArgs)
    End Sub
    Protected Overridable Sub PaintControlDesign( _
    ByVal e As PaintEventArgs)
        Dim grphcs As Graphics = e.Graphics
        If mSelected Then
            Using pn As New Pen(Color.Blue)
                grphcs.DrawRectangle(pn, 0, 0, 120, Height - 1)
            End Using

        End If
        If mOver AndAlso Not mLocked Then
            ' Graphics.Clip returns a copy, so excluding the inner rectangle leaves a 3-pixel band
            ' to hatch without changing the real clip; the copy is then disposed.
            Dim reg As Region = grphcs.Clip
            reg.Exclude(Rectangle.Inflate(e.ClipRectangle, -3, -3))
            Using hb As New HatchBrush(HatchStyle.DarkUpwardDiagonal, Color.Blue, Color.White)
                grphcs.FillRegion(hb, reg)
            End Using
            reg.Dispose()

            If Not SizeGripRgn Is Nothing Then SizeGripRgn.Dispose()
            ' The rectangle reaches past the control's edge, so only its 7-by-7-pixel bottom-right
            ' corner falls inside the control and is painted and hit-tested.
            SizeGripRgn = New Region(New Rectangle(Me.Width - 7, Me.Height - 7, Width, Height))
            Using sb As New SolidBrush(Color.Blue)
                grphcs.FillRegion(sb, SizeGripRgn)
            End Using
        End If
    End Sub
End Class
