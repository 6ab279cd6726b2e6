''' <summary>
''' One day's reading of an analysis variable on the chart (BdgGraf.Data): its value and date, or an
''' empty point for a day without a reading.
''' </summary>
Public Class GraphicPoint
    Private ReadOnly mValor As Double
    Private ReadOnly mFecha As Date
    Private ReadOnly mVacio As Boolean

    ''' <summary>A day without a reading: the chart draws nothing for it.</summary>
    Public Sub New()
        mVacio = True
    End Sub

    Public Sub New(ByVal Valor As Double, ByVal Fecha As Date)
        mValor = Valor
        mFecha = Fecha
    End Sub

    Public ReadOnly Property Valor() As Double
        Get
            Return mValor
        End Get
    End Property

    Public ReadOnly Property Fecha() As Date
        Get
            Return mFecha
        End Get
    End Property

    Public ReadOnly Property Vacio() As Boolean
        Get
            Return mVacio
        End Get
    End Property
End Class

''' <summary>
''' The analyses' chart of 005's vineyard analyses (BdgFincaAnalisis) and 007's analyses (BdgAnalisis):
''' a variable's values over the period, one point a day (Data, left to right), joined by a line, over the
''' band of its allowed range (RangoMin to RangoMax); Text is its title, Variable the name on its value
''' axis. Image holds the chart as last drawn; setting any of them draws it again.
''' </summary>
Public Class BdgGraf
    Inherits System.Windows.Forms.UserControl
    Implements System.ComponentModel.ISupportInitialize

    Private mVariable As String = "y"
    Private mImage As Image
    Private mRangoMax As Double
    Private mRangoMin As Double
    Private mData As GraphicPoint()
    Private mIniciando As Boolean

    Public Sub New()
        MyBase.New()
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
        Me.BackColor = Color.White
    End Sub

    Public Property Variable() As String
        Get
            Return mVariable
        End Get
        Set(ByVal value As String)
            mVariable = value
            Redibujar()
        End Set
    End Property

    Public Property Image() As Image
        Get
            Return mImage
        End Get
        Set(ByVal value As Image)
            mImage = value
            Me.Invalidate()
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> Public Overrides Property Text() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal value As String)
            MyBase.Text = value
            Redibujar()
        End Set
    End Property

    Public Property RangoMax() As Double
        Get
            Return mRangoMax
        End Get
        Set(ByVal value As Double)
            mRangoMax = value
            Redibujar()
        End Set
    End Property

    Public Property RangoMin() As Double
        Get
            Return mRangoMin
        End Get
        Set(ByVal value As Double)
            mRangoMin = value
            Redibujar()
        End Set
    End Property

    Public Property Data() As GraphicPoint()
        Get
            Return mData
        End Get
        Set(ByVal value As GraphicPoint())
            mData = value
            Redibujar()
        End Set
    End Property

    Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        mIniciando = True
    End Sub

    Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        mIniciando = False
        Redibujar()
    End Sub

    ''' <summary>A change drops the chart drawn so far; the next paint draws it from the new values.</summary>
    Private Sub Redibujar()
        If mImage IsNot Nothing Then mImage.Dispose()
        mImage = Nothing
        If Not mIniciando Then Me.Invalidate()
    End Sub

    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        Redibujar()
        MyBase.OnResize(e)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        If Me.Width <= 0 OrElse Me.Height <= 0 Then Exit Sub
        If mImage Is Nothing Then mImage = Dibujar(Me.Width, Me.Height)
        e.Graphics.DrawImage(mImage, 0, 0)
    End Sub

    ''' <summary>
    ''' The chart on a bitmap of the given size: title on top, the value axis on the left scaled to both
    ''' the range and the readings, the range's band, and the readings' line and points.
    ''' </summary>
    Private Function Dibujar(ByVal Ancho As Integer, ByVal Alto As Integer) As Bitmap
        Dim bmp As New Bitmap(Math.Max(Ancho, 1), Math.Max(Alto, 1))
        Using g As Graphics = Graphics.FromImage(bmp)
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            g.Clear(Me.BackColor)
            Dim alturaTexto As Integer = CInt(Me.Font.GetHeight(g)) + 2
            If Len(MyBase.Text) > 0 Then g.DrawString(MyBase.Text, Me.Font, Brushes.Black, 2, 1)
            Dim zona As New Rectangle(40, alturaTexto + 2, Ancho - 46, Alto - 2 * alturaTexto - 6)
            If zona.Width <= 0 OrElse zona.Height <= 0 Then Return bmp

            Dim valores As New List(Of Double)
            If mData IsNot Nothing Then
                For Each p As GraphicPoint In mData
                    If p IsNot Nothing AndAlso Not p.Vacio Then valores.Add(p.Valor)
                Next
            End If
            Dim minimo As Double = Math.Min(mRangoMin, mRangoMax)
            Dim maximo As Double = Math.Max(mRangoMin, mRangoMax)
            If valores.Count > 0 Then
                minimo = Math.Min(minimo, valores.Min())
                maximo = Math.Max(maximo, valores.Max())
            End If
            If maximo = minimo Then maximo = minimo + 1

            g.DrawRectangle(Pens.Gray, zona)
            If Len(mVariable) > 0 Then g.DrawString(mVariable, Me.Font, Brushes.Black, 2, zona.Top)
            g.DrawString(maximo.ToString("0.##"), Me.Font, Brushes.DimGray, 2, zona.Top + alturaTexto)
            g.DrawString(minimo.ToString("0.##"), Me.Font, Brushes.DimGray, 2, zona.Bottom - alturaTexto)

            ' The allowed range's band.
            Dim yMax As Single = PosicionY(mRangoMax, minimo, maximo, zona)
            Dim yMin As Single = PosicionY(mRangoMin, minimo, maximo, zona)
            Using banda As New SolidBrush(Color.FromArgb(60, Color.LimeGreen))
                g.FillRectangle(banda, zona.Left, Math.Min(yMax, yMin), zona.Width, Math.Abs(yMin - yMax))
            End Using
            g.DrawLine(Pens.Green, zona.Left, yMax, zona.Right, yMax)
            g.DrawLine(Pens.Green, zona.Left, yMin, zona.Right, yMin)

            If mData Is Nothing OrElse mData.Length = 0 Then Return bmp
            ' One slot a day from left to right; the readings joined in their order.
            Dim paso As Single = CSng(zona.Width / Math.Max(mData.Length - 1, 1))
            Dim anterior As PointF = PointF.Empty
            Dim hayAnterior As Boolean = False
            For i As Integer = 0 To mData.Length - 1
                Dim p As GraphicPoint = mData(i)
                If p Is Nothing OrElse p.Vacio Then Continue For
                Dim punto As New PointF(zona.Left + i * paso, PosicionY(p.Valor, minimo, maximo, zona))
                If hayAnterior Then g.DrawLine(Pens.Blue, anterior, punto)
                Dim fuera As Boolean = p.Valor < Math.Min(mRangoMin, mRangoMax) OrElse p.Valor > Math.Max(mRangoMin, mRangoMax)
                g.FillEllipse(If(fuera, Brushes.Red, Brushes.Blue), punto.X - 3, punto.Y - 3, 6, 6)
                anterior = punto
                hayAnterior = True
            Next
        End Using
        Return bmp
    End Function

    Private Shared Function PosicionY(ByVal valor As Double, ByVal minimo As Double, ByVal maximo As Double, ByVal zona As Rectangle) As Single
        Return CSng(zona.Bottom - (valor - minimo) / (maximo - minimo) * zona.Height)
    End Function

End Class
