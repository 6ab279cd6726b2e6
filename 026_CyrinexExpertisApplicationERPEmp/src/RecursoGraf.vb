' Draws a line chart of dated values on a PictureBox and shows a tooltip for the point under the
' mouse. Setting Data does the preparation: it scans the points for the Y range, skipping NaN and
' infinite values, picks a number format from the magnitude of that range, and builds two sets of
' X labels. It also measures the labels to size the left margin. OnPaint uses those results to map
' each value into the frame, draw markers, a polyline and both axes, and record a Mark hit box for
' every plotted point. MouseMove searches those marks for the tooltip. RangoMax, RangoMin and
' Maximo are read when Data is set, so they must be assigned before it.
Option Compare Text
Option Explicit On 

Imports System.Drawing.Text
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine

Public Class RecursoGraf
    Inherits PictureBox

    ''' <summary>
    ''' Length in pixels of each axis tick, which sticks out left of the frame for Y and down below
    ''' it for X.
    ''' </summary>
    Private Const cScaleMarkLength As Integer = 5
    Private Const cyTopMargin As Single = 20
    Private Const cyBottomMargin As Single = 35
    Private Const cxRightMargin As Single = 20

    Private mxLeftMargin As Single
    Private mPoints() As GraphicPoint
    Private mXScalePoints1() As XScalePoint
    Private mXScalePoints2() As XScalePoint
    ''' <summary>
    ''' Five Y tick values: the minimum, three evenly spaced steps, and the maximum.
    ''' </summary>
    Private mYScalePoints(4) As Double
    Private mMax As Double
    Private mMaximo As Double
    Private mMin As Double
    Private mMinimo As Double
    ''' <summary>
    ''' Number of finite values in mPoints; OnPaint sizes its point and mark arrays from this count.
    ''' </summary>
    Private mPointsCount As Integer
    Private mYLabelFormatString As String
    Private mXLabelDayFormatString As String
    Private mXLabelMonthFormatString As String
    Private mLabelFont As Font
    Private mText As String
    ''' <summary>
    ''' Hit boxes from the last paint, one per plotted point, searched by GetMarkFromPoint.
    ''' </summary>
    Private mMarks() As Mark
    Private mTooltip As ToolTip
    Private mVariable As String
    ''' <summary>
    ''' Sum of the widths of every day label; OnPaint compares it with the control width to choose
    ''' day or month labels.
    ''' </summary>
    Private mXLabelTotalLength As Single
    Private RanMax As Double
    Private RanMin As Double

    Public Sub New()
        MyBase.New()

        Me.ResizeRedraw = True
        Me.Cursor = Cursors.Cross
        mLabelFont = Cyrinex.Expertis.Engine.UI.Settings.LabelFont
        mYLabelFormatString = "#,0.0"
        mXLabelDayFormatString = "d-MMM"
        mXLabelMonthFormatString = "MMM"
        mTooltip = New ToolTip
        mTooltip.Active = False
        mVariable = "y"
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

    Public WriteOnly Property Maximo() As Double
        Set(ByVal Value As Double)
            mMaximo = Value
        End Set
    End Property

    Public WriteOnly Property Minimo() As Double
        Set(ByVal Value As Double)
            mMinimo = Value
        End Set
    End Property

    Public WriteOnly Property RangoMax() As Double
        Set(ByVal Value As Double)
            RanMax = Value
        End Set
    End Property

    Public WriteOnly Property RangoMin() As Double
        Set(ByVal Value As Double)
            RanMin = Value
        End Set
    End Property

    Public Property Data() As GraphicPoint()
        Get
            Return mPoints
        End Get
        Set(ByVal Value As GraphicPoint())
            mPoints = Value
            ' The range starts from the RangoMax/RangoMin values and is then widened by the data,
            ' so those values act as a minimum span the axis always covers.
            mMax = Nz(RanMax, 0)
            mMin = RanMin
            mPointsCount = 0
            mxLeftMargin = 0
            mXLabelTotalLength = 0
            ' Zero-length arrays rather than Nothing let later code read Length without null
            ' checks, even when no data is set.
            ReDim mXScalePoints1(-1)
            ReDim mXScalePoints2(-1)
            ReDim mMarks(-1)
            If Not (mPoints Is Nothing OrElse mPoints.Length <= 0) Then
                Dim g As Graphics = Me.CreateGraphics
                Dim i As Integer
                For i = 0 To mPoints.Length - 1
                    If Not (Double.IsNaN(mPoints(i).Value) OrElse Double.IsInfinity(mPoints(i).Value)) Then
                        mPointsCount = mPointsCount + 1
                        If mMax < mPoints(i).Value Then mMax = mPoints(i).Value
                        If mMin > mPoints(i).Value Then mMin = mPoints(i).Value
                    End If
                Next

                ' Maximo can only raise the top of the scale, never lower it below the data.
                If mMax < mMaximo Then
                    mMax = mMaximo
                End If

                ' Example: a range of 250 gives Order 2 and format "#,0", while a range of 0.05
                ' gives Order -2 and format "#,0.0000".
                mYLabelFormatString = Aux.BuildNumericFormatString(Aux.Order(mMax - mMin))

                Dim labelLength As Single

                For i = 0 To mPoints.Length - 1
                    If Not (Double.IsNaN(mPoints(i).Value) OrElse Double.IsInfinity(mPoints(i).Value)) Then
                        Dim mySize As SizeF
                        mySize = g.MeasureString(Format(mPoints(i).Value, mYLabelFormatString), mLabelFont)
                        If labelLength < mySize.Width Then labelLength = mySize.Width
                    End If

                    ' Month labels are only made for points dated on the first of a month, so they
                    ' mark month boundaries.
                    If mPoints(i).Date.Day = 1 Then
                        Dim xscalepoint1 As New XScalePoint(i, mPoints(i).Date, Format(mPoints(i).Date, mXLabelMonthFormatString))
                        ReDim Preserve mXScalePoints1(mXScalePoints1.Length)
                        mXScalePoints1(mXScalePoints1.Length - 1) = xscalepoint1
                    End If

                    If Not (Double.IsNaN(mPoints(i).Value) OrElse Double.IsInfinity(mPoints(i).Value)) Then
                        ' Position is the index in the full mPoints array, NaN entries included,
                        ' so gaps in the data keep their horizontal spacing.
                        Dim xscalepoint2 As New XScalePoint(i, mPoints(i).Date, Format(mPoints(i).Date, mXLabelDayFormatString))
                        ReDim Preserve mXScalePoints2(mXScalePoints2.Length)
                        mXScalePoints2(mXScalePoints2.Length - 1) = xscalepoint2
                        Dim size2 As SizeF = g.MeasureString(xscalepoint2.Text, mLabelFont)
                        mXLabelTotalLength += size2.Width
                    End If
                Next

                ' The margin must fit the widest value label plus 10 pixels; the tick labels below
                ' may widen it further.
                mxLeftMargin = labelLength + 10

                ' With a zero range no ticks are computed and OnPaint draws no chart, which avoids
                ' dividing by zero in the scale factors.
                If (mMax - mMin) > 0 Then
                    ' Example: min 0 and max 100 give ticks 0, 25, 50, 75 and 100.
                    Dim mDelta As Double = (mMax - mMin) / 4
                    mYScalePoints(0) = mMin
                    mYScalePoints(1) = mMin + mDelta
                    mYScalePoints(2) = mMin + 2 * mDelta
                    mYScalePoints(3) = mMin + 3 * mDelta
                    mYScalePoints(4) = mMax
                    For i = 0 To mYScalePoints.Length - 1
                        Dim tickSize As SizeF = g.MeasureString(Format(mYScalePoints(i), mYLabelFormatString), mLabelFont)
                        If mxLeftMargin < tickSize.Width + 10 Then mxLeftMargin = tickSize.Width + 10
                    Next
                End If

                g.Dispose()
            End If

            Me.Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)

        e.Graphics.FillRectangle(Brushes.White, e.ClipRectangle)
        Using borderPen As New Pen(Settings.FlatBorderColor)
            e.Graphics.DrawRectangle(borderPen, 0, 0, Width - 1, Height - 1)
        End Using

        ' Draws only when at least one value is finite.
        If Not (mPoints Is Nothing OrElse mPoints.Length <= 0) And mPointsCount > 0 Then ' Si hay puntos


            If (mMax - mMin) > 0 Then ' Y si el rango no es cero ...
                ' Obtiene el factor de conversion del eje vertical
                e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

                Dim xLeft As Single = mxLeftMargin
                Dim bottom As Single = cyBottomMargin
                ' Y grows downward, so values are measured up from Height minus the bottom margin.
                Dim clipHeight As Single = Me.Height

                Using framePen As New Pen(Settings.FlatBorderColor)
                    ' The frame spans from y = 20 to Height - 35, which matches the top and bottom
                    ' margins, so the plot height is Height - 55.
                    e.Graphics.DrawRectangle(framePen, mxLeftMargin, 20, Width - (mxLeftMargin + cxRightMargin), Height - 55)
                End Using

                ' Example: Height 255 gives a plot 200 pixels high, so a range of 0 to 100 gives
                ' factor 2; a value of 50 lands at y = 255 - (35 + 100) = 120 and 100 lands on the
                ' frame top at 20.
                Dim factorY As Double = (Height - 55) / (mMax - mMin) 'Orden

                ' Obtiene el factor de conversion del eje horizontal
                Dim factorX As Double = (Width - (mxLeftMargin + cxRightMargin)) / Math.Max(mPoints.Length - 1, 1)

                Dim markPen As New Pen(Color.Coral)

                ' Pinta las n marcas.
                Dim puntos(mPointsCount - 1) As System.Drawing.PointF
                ' The marks are rebuilt on every paint, so hit testing always matches the current
                ' size.
                ReDim mMarks(mPointsCount - 1)
                Dim a As Integer
                Dim p As Integer = 0

                For a = 0 To mPoints.Length - 1
                    If Not (Double.IsNaN(mPoints(a).Value) OrElse Double.IsInfinity(mPoints(a).Value)) Then
                        If p < mPointsCount Then
                            puntos(p).X = xLeft + factorX * a
                            puntos(p).Y = clipHeight - (bottom + (mPoints(a).Value - mMin) * factorY)
                            e.Graphics.DrawEllipse(markPen, (puntos(p).X - 2), (puntos(p).Y - 2), 4, 4)
                            ' Each mark is the 4x4 square drawn around its point, carrying its
                            ' date and value for the tooltip.
                            mMarks(p) = New Mark(puntos(p).X - 2, puntos(p).Y - 2, 4, 4, mPoints(a).Date, mPoints(a).Value)
                            p = p + 1
                        End If
                    End If
                Next
                ' DrawLines needs at least two points, so a single value is shown only as its
                ' marker.
                If puntos.Length > 1 Then
                    e.Graphics.DrawLines(markPen, puntos)
                End If
                markPen.Dispose()

                ' Imprime las marcas del eje horizontal
                Dim scalePen As New Pen(Color.Black)
                Dim brush As Brush = scalePen.Brush
                ' Every day label is used when all of them fit side by side in the control width;
                ' otherwise only month-start labels are used.
                If Me.Width > mXLabelTotalLength Then
                    DrawXScale(e.Graphics, mXScalePoints2, scalePen)
                Else
                    DrawXScale(e.Graphics, mXScalePoints1, scalePen)
                End If

                Dim i As Integer
                For i = 0 To mYScalePoints.Length - 1
                    ' Uses the same mapping as the data points, so each tick lines up with the
                    ' values it labels.
                    Dim y As Single = (clipHeight - (bottom + (mYScalePoints(i) - mMin) * factorY))
                    Dim cp1 As New PointF((xLeft - cScaleMarkLength), y)
                    Dim cp2 As New PointF(xLeft, y)
                    e.Graphics.DrawLine(scalePen, cp1, cp2)
                    Dim labelSize As SizeF = e.Graphics.MeasureString(Format(mYScalePoints(i), mYLabelFormatString), mLabelFont)
                    ' Right-aligns the label against the tick and centres it vertically on the
                    ' tick line.
                    Dim lmp As New PointF((cp1.X - labelSize.Width), (cp2.Y - (labelSize.Height / 2)))
                    Dim lr As New RectangleF(lmp, labelSize)
                    e.Graphics.DrawString(Format(mYScalePoints(i), mYLabelFormatString), mLabelFont, brush, lr)
                Next

                If Len(mText) > 0 Then
                    Dim textSize As SizeF = e.Graphics.MeasureString(mText, mLabelFont)
                    ' The caption is placed at the top of the control, in the top margin, aligned
                    ' with the frame's left edge.
                    Dim lp As New PointF(xLeft, 0)
                    Dim rect As New RectangleF(lp, textSize)
                    e.Graphics.DrawString(mText, mLabelFont, brush, rect)
                End If
                brush.Dispose()
                scalePen.Dispose()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Draws tick marks and labels below the frame for the given label set, recomputing the same X
    ''' factor as OnPaint so the ticks line up with the points.
    ''' </summary>
    Private Sub DrawXScale(ByVal g As Graphics, ByVal XScalePoints() As XScalePoint, ByVal scalePen As Pen)
        Dim xLeft As Single = mxLeftMargin
        Dim bottom As Single = cyBottomMargin
        Dim ctlHeight As Single = Me.Height
        Dim brush As Brush = scalePen.Brush
        Dim factorY As Double = (Height - 55) / (mMax - mMin)
        Dim factorX As Double = (Width - (mxLeftMargin + cxRightMargin)) / Math.Max(mPoints.Length - 1, 1)

        Dim i As Integer
        Dim previous As New RectangleF
        For i = 0 To XScalePoints.Length - 1
            Dim sp1 As New PointF((xLeft + factorX * XScalePoints(i).Position), (ctlHeight - bottom))
            Dim sp2 As New PointF((xLeft + factorX * XScalePoints(i).Position), (ctlHeight - (bottom - cScaleMarkLength)))
            Dim labelSize As SizeF = g.MeasureString(XScalePoints(i).Text, mLabelFont)
            Dim lmp As New PointF((sp1.X - (labelSize.Width / 2)), sp2.Y)
            Dim lr As New RectangleF(lmp, labelSize)
            ' Thins crowded labels: a label is drawn only if its rectangle doesn't intersect the
            ' last label actually drawn.
            If Not previous.IntersectsWith(lr) Then
                g.DrawLine(scalePen, sp1, sp2)
                g.DrawString(XScalePoints(i).Text, mLabelFont, brush, lr)
                previous = New RectangleF(lr.X, lr.Y, lr.Width, lr.Height)
            End If

        Next
        brush.Dispose()
    End Sub

    Private Sub graficopic_MouseMove(ByVal sender As Object, ByVal e As _
        System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove

        ' Each move hit-tests against the marks from the last paint and then repaints, which
        ' rebuilds those marks.
        Dim m As Mark = GetMarkFromPoint(e.X, e.Y)
        If Not IsNothing(m) Then
            mTooltip.Active = True
            ' The value uses the same format as the Y axis labels, so both show the same
            ' precision.
            Dim sTooltip As String = "Fecha = " & m.Date.ToShortDateString & " - " & mVariable & " = " & Format(m.Value, mYLabelFormatString)
            mTooltip.SetToolTip(Me, sTooltip)
        Else
            mTooltip.RemoveAll()
            mTooltip.Active = False
        End If
        Me.Invalidate()
    End Sub

    ''' <summary>
    ''' Returns the first mark whose box strictly contains the point, or Nothing when no mark does
    ''' or none have been painted yet.
    ''' </summary>
    Private Function GetMarkFromPoint(ByVal x As Single, ByVal y As Single) As Mark
        If (Not (mMarks Is Nothing) AndAlso mMarks.Length > 0) Then
            Dim mark As Mark
            For Each mark In mMarks
                If (mark.X1 < x) And (x < mark.X2) And (mark.Y1 < y) And (y < mark.Y2) Then
                    Return mark
                End If
            Next
        End If
    End Function
End Class


''' <summary>
''' Holds one dated value; the default value is NaN, which the chart treats as missing: it is not
''' plotted, but it still takes an X position.
''' </summary>
Public Class GraphicPoint
    Private mValue As Double
    Private mDate As Date

    Public Sub New()
        mValue = Double.NaN
        mDate = Date.MinValue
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
''' Holds one X axis label: the point index it sits at, its date and its formatted text.
''' </summary>
Public Class XScalePoint
    Private mPosition As Integer
    Private mText As String
    Private mDate As Date

    Public Sub New()
        ' Integer.MinValue marks a position that was never set.
        mPosition = Integer.MinValue
        mText = String.Empty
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

Public Module Aux
    ''' <summary>
    ''' Returns the power of ten of n by repeated division or multiplication. Example: 250 goes
    ''' through 25 and 2.5 and gives 2; 0.05 goes through 0.5 and gives -2; 0 gives 0.
    ''' </summary>
    Public Function Order(ByVal n As Double) As Integer
        Dim i As Integer
        If Math.Abs(n) >= 1 Then
            i = 0
            Do
                n = n / 10
                If n < 1 Then Exit Do
                i = i + 1
            Loop
        ElseIf Math.Abs(n) > 0 And Math.Abs(n) < 1 Then
            i = -1
            Do
                n = n * 10
                If n > 1 Then Exit Do
                i = i - 1
            Loop
        End If
        Return i
    End Function

    ''' <summary>
    ''' Chooses more decimals as the order falls: order 1 gives "#,0.0", order 0 gives "#,0.00", and
    ''' order -2 gives "#,0.0000".
    ''' </summary>
    Public Function BuildNumericFormatString(ByVal order As Integer) As String
        If order >= 2 Then
            Return "#,0"
        End If

        Return "#,0." & StrDup(2 - order, "0"c)
    End Function
End Module

''' <summary>
''' A rectangular hit box for one plotted point, stored as its top-left corner plus size, with X2
''' and Y2 computed once in the constructor.
''' </summary>
Public Class Mark

    Private mX1 As Single
    Private mX2 As Single
    Private mY1 As Single
    Private mY2 As Single
    Private mDate As Date
    Private mValue As Double
    Private mWidth As Single
    Private mHeight As Single

    Public Sub New(ByVal x1 As Single, ByVal y1 As Single, ByVal width As Single, ByVal height As Single, ByVal [date] As Date, ByVal value As Double)
        mX1 = x1
        mY1 = y1
        mWidth = width
        mHeight = height
        mX2 = mX1 + mWidth
        mY2 = mY1 + mHeight
        mDate = [date]
        mValue = value
    End Sub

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
End Class
