Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.ControlCaja
Imports System.Drawing.Drawing2D
Imports Cyrinex.Expertis.Engine.UI.Settings
Imports Cyrinex.Expertis.Engine.[Global]


Namespace Global.Cyrinex.Expertis.Application.ERP.ControlCaja

    ''' <summary>
    ''' Plots Data as markers joined by a line, with a value scale on the left and day or month
    ''' labels below. All scale state is computed when Data is assigned, so limits and formats must
    ''' be set before it.
    ''' </summary>
    Public Class RecursoGraf
        Inherits PictureBox

        ' this class is intended as the basis for a general-purpose control

        '-------- invariant fields -------------

        Private Const cScaleMarkLength As Integer = 5 ' controls scale-mark sizes

        ' clear-cut marginally-correct values only:
        Private Const cyTopMargin As Single = 20, cyBottomMargin As Single = 35, cxRightMargin As Single = 20

        Private mxLeftMargin As Single
        '-------- variable fields ------------

        Private mPoints() As GraphicPoint

        Private mXScalePoints1() As XScalePoint     'Para Meses
        Private mXScalePoints2() As XScalePoint     'Para Dias
        'implement your own scaling.
        Private mYScalePoints() As Double = New Double(4) {}

        ' state variables
        Private mMax, mMaximo As Double
        Private mMin, mMinimo As Double
        Private mPointsCount As Integer

        'Cadenas de formato que se utilizaran para visualizar los posibles
        'diferentes valores que podrán tomar los labels de los dos ejes en el grafico
        'y las fechas  dependiendo de si contiene o no una definicion de periodo
        Private mYLabelFormatString As String = "#,0.0"
        Private mXLabelDayFormatString As String = "d-MMM"
        Private mXLabelMonthFormatString As String = "MMM"

        'Tipo de letra que se utilizara en el grafico para visualizar tanto
        'los labels de los valores como los dias la regla de los X
        Private mLabelFont As Font = Cyrinex.Expertis.Engine.UI.Settings.LabelFont

        Private mText As String
        Private mMarks() As Mark
        Private mTooltip As ToolTip
        'Variable de texto que representa el tipo de datos que se va a representar
        'en la gráfica
        Private mVariable As String
        'Ya que el pintado de los meses en la regla del eje de las X solo
        'se mostrara si la longitud total de las etiquetas de las mismas es mayor que la del
        'grafico habra que almacenar en una variable dicho valor (se calculara durante la propiedad
        'asignacion de puntos al grafico Data
        Private mXLabelTotalLength As Single


        Public Sub New()
            MyBase.New()
            ' Resizing repaints, and OnPaint re-derives pixel scales from the current size.
            ResizeRedraw = True
            Me.Cursor = Cursors.Cross
            mTooltip = New ToolTip
            ' Stays inactive until the pointer is over a marker.
            mTooltip.Active = False

            'Por defecto se le da una variable estandar/generica que representa a todas
            'las gráficas
            Me.mVariable = "y"
        End Sub

        Public Overrides Property Text() As String
            Get
                Return mText
            End Get
            Set(ByVal Value As String)
                mText = Value
            End Set
        End Property

        Public Property Variable() As String
            Get
                Return mVariable
            End Get
            Set(ByVal Value As String)
                mVariable = Value
            End Set
        End Property

        ''' <summary>
        ''' Applied only after the data scan, and only to raise the top of the scale. It is read
        ''' when Data is assigned, so set it first.
        ''' </summary>
        Public WriteOnly Property Maximo() As Double
            Set(ByVal value As Double)
                mMaximo = value
            End Set
        End Property

        Public WriteOnly Property Minimo() As Double
            Set(ByVal value As Double)
                mMinimo = value
            End Set
        End Property

        Dim RanMax As Double

        ''' <summary>
        ''' Seeds the running maximum, so the scale top is never below this value. Set it before
        ''' Data.
        ''' </summary>
        Public WriteOnly Property RangoMax() As Double
            Set(ByVal value As Double)
                RanMax = value
            End Set
        End Property

        Dim RanMin As Double

        ''' <summary>
        ''' Seeds the running minimum, so the scale bottom is never above this value. With the
        ''' default 0, the axis always includes zero.
        ''' </summary>
        Public WriteOnly Property RangoMin() As Double
            Set(ByVal value As Double)
                RanMin = value
            End Set
        End Property

        Public Property Data() As GraphicPoint()
            Get
                Return mPoints
            End Get
            Set(ByVal value As GraphicPoint())
                Dim e As Single, f As XScalePoint

                mPoints = value
                ' The scan below only raises mMax and only lowers mMin. With RangoMin 0, RangoMax
                ' 0 and values 50..200, the scale is 0..200.
                mMax = CDbl(Nz(RanMax, 0))
                mMin = RanMin
                mPointsCount = 0

                mxLeftMargin = 0
                mXLabelTotalLength = 0

                ' Both tick lists are reset to empty on every assignment, including Nothing or
                ' empty data.
                mXScalePoints1 = New XScalePoint(-1) {}
                mXScalePoints2 = New XScalePoint(-1) {}
                If Not (mPoints Is Nothing OrElse mPoints.Length <= 0) Then
                    Dim lGraphics As Graphics = Me.CreateGraphics
                    ' recalculate scale

                    For maxValue As Integer = 0 To mPoints.Length - 1
                        ' NaN and infinite values are left out of the count and the range. They
                        ' still keep their slot in the x spacing.
                        If Not Double.IsNaN(mPoints(maxValue).Value) AndAlso Not Double.IsInfinity(mPoints(maxValue).Value) Then
                            mPointsCount += 1

                            If mMax < mPoints(maxValue).Value Then
                                mMax = mPoints(maxValue).Value
                            End If

                            If mMin > mPoints(maxValue).Value Then
                                mMin = mPoints(maxValue).Value
                            End If
                        End If
                    Next maxValue

                    If mMax < mMaximo Then 'Si hay valores maximos dados pone el máximo de escala. Si no es cero
                        mMax = mMaximo
                    End If

                    'Definimos el formato
                    mYLabelFormatString = Aux.BuildNumericFormatString(Order(mMax - mMin))

                    For index As Integer = 0 To mPoints.Length - 1
                        If Not Double.IsNaN(mPoints(index).Value) AndAlso _
                           Not Double.IsInfinity(mPoints(index).Value) Then
                            Dim ySize As SizeF = lGraphics.MeasureString( _
                            Format(mPoints(index).Value, mYLabelFormatString), mLabelFont)

                            ' Widest formatted value label, which sets the left margin at
                            ' mxLeftMargin.
                            If e < ySize.Width Then e = ySize.Width
                        End If
                        'Escala con valores cada mes.
                        If mPoints(index).Date().Day = 1 Then
                            f = New XScalePoint(index, mPoints(index).Date, Format(mPoints(index).Date, mXLabelMonthFormatString))
                            ReDim Preserve mXScalePoints1(mXScalePoints1.Length)
                            mXScalePoints1(mXScalePoints1.Length - 1) = f
                        End If
                        If Not Double.IsNaN(mPoints(index).Value) AndAlso _
                           Not Double.IsInfinity(mPoints(index).Value) Then
                            f = New XScalePoint(index, mPoints(index).Date, Format(mPoints(index).Date, mXLabelDayFormatString))
                            ReDim Preserve mXScalePoints2(mXScalePoints2.Length)

                            mXScalePoints2(mXScalePoints2.Length - 1) = f
                            Dim size As SizeF = lGraphics.MeasureString(f.Text, mLabelFont)
                            ' The summed width of the day labels decides in OnPaint whether day or
                            ' month labels are shown.
                            mXLabelTotalLength += size.Width
                        End If
                    Next index

                    mxLeftMargin = e + 10
                    ' With a zero range the previous scale values stay, but OnPaint then draws
                    ' nothing beyond the frame. Example: 0..200 gives 0, 50, 100, 150, 200.
                    If (mMax - mMin) > 0 Then
                        Dim interval As Double = (mMax - mMin) / 4
                        mYScalePoints(0) = mMin
                        mYScalePoints(1) = mMin + interval
                        mYScalePoints(2) = mMin + 2 * interval
                        mYScalePoints(3) = mMin + 3 * interval
                        mYScalePoints(4) = mMax
                        For Each yValue As Double In mYScalePoints
                            Dim yLabelSize As SizeF = lGraphics.MeasureString( _
                            Format(yValue, mYLabelFormatString), mLabelFont)
                            If mxLeftMargin < yLabelSize.Width + 10 Then mxLeftMargin = yLabelSize.Width + 10
                        Next yValue
                    End If
                    lGraphics.Dispose()
                End If ' Data contains valid points
                Invalidate()
            End Set
        End Property


        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim lGraphicsPath As Brush
            '1.Dibujamos en la parte posterior el color de fondo y el borde del recuadro del grafico
            Using backBrush As New SolidBrush(Color.White)
                e.Graphics.FillRectangle(backBrush, e.ClipRectangle)
            End Using
            Using borderPen As New Pen(FlatBorderColor)
                e.Graphics.DrawRectangle(borderPen, 0, 0, Width - 1, Height - 1)
            End Using

            ' mPointsCount is 0 when every value is NaN or infinite, so only the background and
            ' border are drawn.
            If Not (mPoints Is Nothing OrElse mPoints.Length <= 0) And mPointsCount > 0 Then
                If mMax - mMin > 0 Then
                    'aplicamos la propiedad para obtener los efectos de antialias
                    e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
                    'calculate scales

                    Dim yScale As Double     'para el eje de las Y
                    Dim lxScale As Double    'para el eje de las X

                    Dim bottomMargin As Single = cyBottomMargin * 1
                    Dim leftMargin As Single = mxLeftMargin * 1
                    Dim l As Single
                    l = Me.Height

                    '2. Pintamos un recuadro que nos delimita la zona en la cual se va a representar el grafico
                    Dim framePen As New Pen(FlatBorderColor)
                    e.Graphics.DrawRectangle( _
                    framePen, _
                    mxLeftMargin, _
                    cyTopMargin, _
                    Me.Width - (mxLeftMargin + cxRightMargin), _
                    Me.Height - (cyTopMargin + cyBottomMargin))
                    framePen.Dispose()


                    ' Pixels per value unit. With Height 255 the plot is 255 - 55 = 200 px tall,
                    ' and a range of 0..200 gives 1 px per unit.
                    yScale = (Me.Height - (cyTopMargin + cyBottomMargin)) / (mMax - mMin)
                    ' Spacing is by array position, including invalid points, so the first and
                    ' last entries sit on the plot edges.
                    lxScale = (Me.Width - (mxLeftMargin + cxRightMargin)) / Math.Max(mPoints.Length - 1, 1)

                    'Recorremos la matriz y dibujamos las lineas de la grafica
                    'y vamos generando al mismtempo un puntero para presentar marcas

                    Dim LineColor As Pen = New Pen(Color.Coral)
                    ' Sized to valid points only, so the line joins across skipped values.
                    Dim InnerPoints(mPointsCount - 1) As PointF
                    ' Rebuilt on every paint, so hover hit-testing always uses the last painted
                    ' positions.
                    ReDim mMarks(mPointsCount - 1)

                    For realIndex As Integer = 0 To mPoints.Length - 1
                        If Not Double.IsNaN(mPoints(realIndex).Value) AndAlso _
                            Not Double.IsInfinity(mPoints(realIndex).Value) Then
                            ' A local declared in a loop body without an initializer keeps its
                            ' value between iterations in VB. index therefore counts the valid
                            ' points placed so far.
                            Dim index As Integer
                            If index < mPointsCount Then
                                'calcular coordenada x de origen + ( posicion * factor de escala ) 
                                InnerPoints(index).X = mxLeftMargin + ( _
                                 lxScale * realIndex)

                                InnerPoints(index).Y = l - (cyBottomMargin + ( _
                                (mPoints(realIndex).Value - mMin) * yScale))

                                ' A 4x4 circle centred on the point. The Mark below uses the same
                                ' box, so the hover area matches the marker.
                                e.Graphics.DrawEllipse(LineColor, InnerPoints(index).X - 2, InnerPoints(index).Y - 2, 4, 4)

                                mMarks(index) = New Mark(InnerPoints(index).X - 2, InnerPoints(index).Y - 2, 4, 4, _
                                        mPoints(realIndex).Date, mPoints(realIndex).Value)
                                index += 1
                            End If
                        End If
                    Next realIndex

                    ' DrawLines needs at least two points.
                    If InnerPoints.Length > 1 Then
                        e.Graphics.DrawLines(LineColor, InnerPoints)
                    End If
                    LineColor.Dispose()

                    ' draw scale

                    Dim scalePen As New Pen(Color.Black)
                    lGraphicsPath = scalePen.Brush

                    'El criterio a seguir para ver si el grafico se puede ver solo con los
                    'días o con días y meses es que la longitud total de las etiquetas del
                    'grafico sea menor que el ancho  del grafico

                    If Me.Width - (mxLeftMargin + cxRightMargin) > mXLabelTotalLength Then
                        'Dibujamos los LABELS para los días
                        DrawXScale(e.Graphics, mXScalePoints2, scalePen)
                    Else
                        'Dibujamos los LABELS para los meses
                        DrawXScale(e.Graphics, mXScalePoints1, scalePen)
                    End If


                    ' draw Y scale
                    For yIndex As Integer = 0 To mYScalePoints.Length - 1
                        ' Uses the same mapping as the data points, so ticks line up with values.
                        Dim yPos As Single = l - (cyBottomMargin + ( _
                            (mYScalePoints(yIndex) - mMin) * yScale))
                        Dim lineStart As New PointF(leftMargin - cScaleMarkLength, yPos)
                        Dim lineEnd As New PointF(leftMargin, yPos)

                        e.Graphics.DrawLine(scalePen, lineStart, lineEnd)

                        Dim labelSize As SizeF = e.Graphics.MeasureString( _
                            Format(mYScalePoints(yIndex), mYLabelFormatString), mLabelFont)
                        ' Right-aligned to the tick's outer end and vertically centred on it.
                        Dim ltext As New PointF( _
                            lineStart.X - labelSize.Width, _
                            lineEnd.Y - labelSize.Height / 2)
                        Dim rect As New RectangleF(ltext, labelSize)

                        e.Graphics.DrawString(Format(mYScalePoints(yIndex), mYLabelFormatString), _
                                mLabelFont, lGraphicsPath, rect)
                    Next yIndex


                    ' Len of Nothing is 0, so no title is drawn until Text is set.
                    If Len(mText) > 0 Then
                        Dim labelSize As SizeF = e.Graphics.MeasureString( _
                                       mText, mLabelFont)
                        Dim ltext As New PointF(leftMargin, 0.0!)
                        Dim lrect As New RectangleF(ltext, labelSize)

                        e.Graphics.DrawString(mText, mLabelFont, lGraphicsPath, lrect)
                    End If
                    lGraphicsPath.Dispose()
                    scalePen.Dispose()
                End If ' mMax - mMin > 0
            End If ' Data contains valid points
        End Sub


        ''' <summary>
        ''' lxScale must match the one in OnPaint so ticks fall under their points.
        ''' </summary>
        Private Sub DrawXScale(ByVal g As Graphics, ByVal XScalePoints() As XScalePoint, ByVal scalePen As Pen)
            Dim usedMeasure As RectangleF

            Dim leftMargin As Single = mxLeftMargin * 1
            Dim bottomMargin As Single = cyBottomMargin * 1
            Dim l As Single
            l = Me.Height

            Dim lGraphicsPath As Brush = scalePen.Brush

            Dim yScale As Double
            yScale = (Me.Height - (cyTopMargin + cyBottomMargin)) / (mMax - mMin)

            Dim lxScale As Double    'para el eje de las X

            lxScale = (Me.Width - (mxLeftMargin + cxRightMargin)) / Math.Max(mPoints.Length - 1, 1)

            ' Positions are indexes into Data, so labels appear in increasing x order.
            For index As Integer = 0 To XScalePoints.Length - 1
                Dim lineStart As New PointF( _
                                    leftMargin + lxScale * XScalePoints(index).Position, _
                                    l - bottomMargin)
                Dim lineEnd As New PointF( _
                                    leftMargin + lxScale * XScalePoints(index).Position, _
                                    l - (bottomMargin - cScaleMarkLength))
                Dim labelSize As SizeF = g.MeasureString(XScalePoints(index).Text, mLabelFont)
                Dim ltext As New PointF( _
                                    lineStart.X - labelSize.Width / 2, _
                                    lineEnd.Y)
                Dim newRect As New RectangleF(ltext, labelSize)

                ' drop labels that would overlap
                If Not usedMeasure.IntersectsWith(newRect) Then
                    g.DrawLine(scalePen, lineStart, lineEnd)
                    g.DrawString(XScalePoints(index).Text, mLabelFont, _
                          lGraphicsPath, newRect)
                    usedMeasure = (New RectangleF( _
                          newRect.X, newRect.Y, newRect.Width, newRect.Height))
                End If
            Next index
        End Sub

        ''' <summary>
        ''' Every move repaints the control, which also rebuilds mMarks.
        ''' </summary>
        Private Sub graficopic_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
            'Comprobar que el punto en el que se encuentra el puntero del raton
            'coincide con alguno de las marcas del grafico

            Dim currentMark As Mark = GetMarkFromPoint(e.X, e.Y)

            If Not IsNothing(currentMark) Then
                'Mostrar Tooltip con informacion de la marca clicada        
                mTooltip.Active = True
                ' Uses the same format as the value axis labels.
                mTooltip.SetToolTip(Me, "Fecha = " & currentMark.Date.ToShortDateString & " - " & Me.mVariable & " = " & _
                        Format(currentMark.Value, mYLabelFormatString))
            Else
                mTooltip.RemoveAll()
                mTooltip.Active = False
            End If
            Invalidate()

        End Sub

        ''' <summary>
        ''' Strict comparisons exclude the box edges. The first match in painted order wins, and
        ''' Nothing is returned before the first paint.
        ''' </summary>
        Private Function GetMarkFromPoint(ByVal x As Single, ByVal y As Single) As Mark
            Dim candidate As Mark

            If Not (mMarks Is Nothing OrElse mMarks.Length <= 0) Then
                For Each candidate In mMarks
                    If candidate.X1 < x And x < candidate.X2 And candidate.Y1 < y And y < candidate.Y2 Then
                        Return candidate
                    End If
                Next
            End If

            Return Nothing
        End Function

    End Class

    ''' <summary>
    ''' Value defaults to NaN, so a point with no value set is left out of the range and the line.
    ''' </summary>
    Public Class GraphicPoint
        Private mValue As Double = Double.NaN
        Private mDate As Date = Date.MinValue

        Public Sub New()
        End Sub

        Public Sub New(ByVal value As Double, ByVal [date] As Date)
            mValue = value
            mDate = [date]
        End Sub

        Public Property Value() As Double
            Get
                Return mValue
            End Get
            Set(ByVal Value As Double)
                mValue = Value
            End Set
        End Property

        Public Property [Date]() As Date
            Get
                Return mDate
            End Get
            Set(ByVal Value As Date)
                mDate = Value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Position is the index in the Data array, not in the valid points.
    ''' </summary>
    Public Class XScalePoint
        Private mPosition As Integer = Integer.MinValue
        Private mText As String = String.Empty
        Private mDate As Date

        Public Sub New()
        End Sub

        Public Sub New(ByVal pos As Integer, ByVal [date] As Date, ByVal text As String)
            mPosition = pos
            mText = text
            mDate = [date]
        End Sub

        Public ReadOnly Property Position() As Integer
            Get
                Return mPosition
            End Get
        End Property

        Public ReadOnly Property Text() As String
            Get
                Return mText
            End Get
        End Property

        Public ReadOnly Property [Date]() As Date
            Get
                Return mDate
            End Get
        End Property

    End Class

    Module Aux

        ''' <summary>
        ''' Returns the decimal exponent of n. For n = 1234 it returns 3, for 45 it returns 1, for
        ''' 0.05 it returns -2. For 0 it falls through to the default 0.
        ''' </summary>
        Public Function Order(ByVal n As Double) As Integer
            If Math.Abs(n) >= 1 Then
                Order = 0
                Do
                    n = n / 10
                    If n < 1 Then Exit Do
                    Order = Order + 1
                Loop
            ElseIf Math.Abs(n) > 0 And Math.Abs(n) < 1 Then
                Order = -1
                Do
                    n = n * 10
                    If n >= 1 Then Exit Do
                    Order = Order - 1
                Loop
            End If
        End Function


        'Permite obtener un formato adecuado para los números de acuerdo a su tamaño
        Public Function BuildNumericFormatString(ByVal order As Integer) As String
            ' Keeps about three significant digits. Order 3 gives "#,0", order 1 gives "#,0.0",
            ' order 0 gives "#,0.00" and order -2 gives "#,0.0000".
            If order >= 2 Then
                BuildNumericFormatString = "#,0"
            Else
                BuildNumericFormatString = "#,0." & New String("0"c, 2 - order)
            End If
        End Function

    End Module

    ''' <summary>
    ''' X2 and Y2 are fixed at construction from the width and height, which GetMarkFromPoint relies
    ''' on.
    ''' </summary>
    Public Class Mark
        'Marca de una informacion almacenada en el grafico
        Private mX1, mX2, mY1, mY2 As Single
        Private mDate As Date
        Private mValue As Double
        Private mWidth, mHeight As Single

        Public Sub New(ByVal x1 As Single, ByVal y1 As Single, ByVal width As Single, ByVal height As Single, _
                 ByVal [date] As Date, ByVal value As Double)
            mX1 = x1
            mY1 = y1
            mWidth = width
            mHeight = height
            mX2 = mX1 + mWidth
            mY2 = mY1 + mHeight
            mDate = [date]
            mValue = value
        End Sub


#Region " Propiedades "
        Public ReadOnly Property X1() As Single
            Get
                Return mX1
            End Get
        End Property

        Public ReadOnly Property Y1() As Single
            Get
                Return mY1
            End Get
        End Property

        Public ReadOnly Property X2() As Single
            Get
                Return mX2
            End Get
        End Property

        Public ReadOnly Property Y2() As Single
            Get
                Return mY2
            End Get
        End Property

        Public ReadOnly Property [Date]() As Date
            Get
                Return mDate
            End Get
        End Property

        Public ReadOnly Property Value() As Double
            Get
                Return mValue
            End Get
        End Property

        Public ReadOnly Property Width() As Single
            Get
                Return mWidth
            End Get
        End Property

        Public ReadOnly Property Height() As Single
            Get
                Return mHeight
            End Get
        End Property
#End Region

    End Class

End Namespace
