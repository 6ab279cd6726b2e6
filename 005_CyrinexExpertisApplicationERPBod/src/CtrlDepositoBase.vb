' Draws tank-shaped WinForms controls: a vertical outline with a straight body capped by top and
' bottom half-ellipses, filled from the bottom with stacked coloured Volumen bands and, in the
' variable kinds, with gauge bars for Variable readings. CtrlDepositoBase holds the shared data,
' and its Volumenes setter stamps each element's Index. CtrlDepositoDesglose paints in OnPaint and
' sizes bands by their share of the summed Cantidad. The CtrlDepositoVariablesBase family paints
' through PaintControlModel, which calls PintarDeposito (which calls PintarVolumenes), then
' PintarTexto, then PintarVariables, and sizes bands against Capacidad. The outer-bar kind keeps a
' 20 px margin for up to four bars around the tank; the inner-bar kind splits the tank, with
' volumes on the left and bars on the right.
Option Compare Text

Imports System
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Business.Bodega

Public MustInherit Class CtrlDepositoBase
    Inherits MoveableControl

    ''' <summary>
    ''' Array order is stacking order: every painter here puts the first element at the bottom of
    ''' the tank and each later one directly above the previous.
    ''' </summary>
    Private mVolumenes() As Volumen
    Private MIDDeposito As String
    Private mCapacidad As Double
    Private mEstadoVino As String
    Private mDescDeposito As String
    Public Color As Color = SystemColors.Control

    ''' <summary>
    ''' Abstract, so every concrete derived class must supply this point-to-Volumen lookup.
    ''' </summary>
    Public MustOverride Function GetVolumenFromPoint(ByVal p As Point) As Volumen


    Public Sub New()
        ' The transparent-background style must be enabled before BackColor is set to Transparent,
        ' because WinForms rejects a transparent BackColor on a control without that style.
        MyBase.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        MyBase.BackColor = Color.Transparent
    End Sub

    Public Property Capacidad() As Double
        Get
            Return mCapacidad
        End Get
        Set(ByVal Value As Double)
            mCapacidad = Value
        End Set
    End Property

    Public Property Estado() As String
        Get
            Return mEstadoVino
        End Get
        Set(ByVal Value As String)
            mEstadoVino = Value
        End Set
    End Property

    Public Property Volumenes() As Volumen()
        Get
            Return Me.mVolumenes
        End Get
        Set(ByVal Value As Volumen())
            Me.mVolumenes = Value
            ' A Nothing array is accepted and stored as is; Ocuped and the painters treat it as an
            ' empty tank.
            If Me.mVolumenes Is Nothing Then Exit Property
            Dim i As Integer
            ' Writes each element's array position into its Index, so after assigning {a, b, c}
            ' the values are a.Index = 0, b.Index = 1 and c.Index = 2.
            For i = 0 To Me.mVolumenes.Length - 1
                Me.mVolumenes(i).Index = i
            Next i
        End Set
    End Property

    Public Property IDDeposito() As String
        Get
            Return MIDDeposito
        End Get
        Set(ByVal Value As String)
            MIDDeposito = Value
        End Set
    End Property

    Public Property DescDeposito() As String
        Get
            Return mDescDeposito
        End Get
        Set(ByVal Value As String)
            mDescDeposito = Value
        End Set
    End Property


    ''' <summary>
    ''' Sums Cantidad over every Volumen and returns 0 when no array is set; for example, bands of
    ''' 30 and 12 give 42.
    ''' </summary>
    Public ReadOnly Property Ocuped() As Integer
        Get
            Dim mocu As Integer
            If Me.Volumenes Is Nothing Then Return 0
            Dim it As Volumen
            For Each it In Me.Volumenes
                mocu += it.Cantidad
            Next


            Return mocu

        End Get
    End Property

End Class

Public Class Volumen
    Public Cantidad As Double
    Public Color As Color
    Public Text As String
    ''' <summary>
    ''' Set only by the CtrlDepositoBase.Volumenes setter; a Volumen that was never assigned through
    ''' it keeps 0.
    ''' </summary>
    Friend Index As Integer
    Public ID As Guid

    Public Sub New(ByVal ID As Guid, ByVal Cantidad As Double, ByVal Color As Color, ByVal Text As String)
        Me.ID = ID
        Me.Cantidad = Cantidad
        Me.Color = Color
        Me.Text = Text
    End Sub
End Class

Public Class CtrlDepositoDesglose
    Inherits CtrlDeposito

    ''' <summary>
    ''' Half the 20 px ellipse height passed to AddArc, so the straight sides start and end at the
    ''' arcs' vertical midpoints.
    ''' </summary>
    Private Const CN_alturaArco As Integer = 10
    Private _estructura As DataTable
    Public Property Estructura() As DataTable
        Get
            Return _estructura
        End Get
        Set(ByVal value As DataTable)
            _estructura = value
        End Set
    End Property


    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' The body height leaves room for both caps; for example, Height 100 gives 100 - 20 - 1 =
        ' 79, so the bottom arc's box spans y 79 to 99.
        Dim alturaVuelta As Integer = Me.Height - 2 * CN_alturaArco - 1
        Dim anchuraVuelta As Integer = Me.Width - 1

        If anchuraVuelta > 0 Then
            Dim graphic As Graphics = e.Graphics
            graphic.SmoothingMode = SmoothingMode.AntiAlias

            Dim gp As New GraphicsPath

            ' The path is built as top half-ellipse (180° sweeping 180°), right side, bottom
            ' half-ellipse (0° sweeping 180°) and left side, and it is used both for the
            ' background fill and as the clip for each band.
            gp.AddArc(0, 0, anchuraVuelta, 20, 180, 180)
            gp.AddLine(anchuraVuelta, CN_alturaArco, anchuraVuelta, CN_alturaArco + alturaVuelta)
            gp.AddArc(0, 0 + alturaVuelta, anchuraVuelta, 20, 0, 180)
            gp.AddLine(0, CN_alturaArco, 0, CN_alturaArco + alturaVuelta)

            Dim sf As New StringFormat(StringFormatFlags.FitBlackBox)
            sf.Alignment = StringAlignment.Center
            sf.LineAlignment = StringAlignment.Center

            Dim iText As New SolidBrush(Color.Black)

            Dim r As Region = New Region(gp)
            ' Restricting the background fill to the invalidated rectangle avoids repainting parts
            ' of the tank outside the current clip.
            r.Intersect(e.ClipRectangle)

            graphic.FillRegion(New SolidBrush(Color.WhiteSmoke), r)
            If Not Me.Volumenes Is Nothing Then

                ' Bands are laid from the control's bottom edge upward, and posY tracks the top of
                ' the band drawn so far.
                Dim posY As Integer = Height
                Dim it As Volumen
                Dim total As Double
                For Each it In Me.Volumenes
                    total += it.Cantidad
                Next
                For Each it In Me.Volumenes
                    Dim r2 As Region = New Region(gp)

                    Dim altura As Integer = 0
                    ' Each band's height is its share of the summed Cantidad, not of Capacidad, so
                    ' the bands together cover the full height; for example, amounts 30 and 10
                    ' with Height 100 give 75 and 25 px. A total of 0 makes every band zero
                    ' height.
                    If total <> 0 Then altura = CInt(Me.Height * it.Cantidad / total)
                    Dim rect As New Rectangle(0, posY - altura, Me.Width, altura)
                    If rect.Width > 0 AndAlso rect.Height > 0 Then
                        r2.Intersect(rect)
                        ' The fill is clipped to the tank path so the rectangular band takes the
                        ' rounded shape at the caps, and it fades horizontally from dark grey to
                        ' the volume's colour.
                        Using lgb As New LinearGradientBrush(rect, Color.DarkGray, it.Color, LinearGradientMode.Horizontal)
                            graphic.FillRegion(lgb, r2)
                        End Using
                    End If
                    r2.Dispose()

                    ' The label brush is recoloured per band using General.GetForeColor applied to
                    ' the band colour.
                    iText.Color = General.GetForeColor(it.Color)

                    ' The label is drawn even when the band has zero height, centred on that empty
                    ' rectangle.
                    graphic.DrawString(it.Text, Font, iText, rect, sf)

                    posY -= altura
                Next


            End If

            Using pn As New Pen(Color.Gray)
                ' The outline is drawn last, so it sits on top of the band fills.
                graphic.DrawPath(pn, gp)
            End Using
            r.Dispose()
            gp.Dispose()
        End If
    End Sub


End Class

Public Class Variable
    Public Abreviatura As String
    Public Maximo As Double
    Public Minimo As Double
    Public Cantidad As Double
    Public UDMedida As String
    Public ColorMinimo As Color
    Public ColorMaximo As Color

    Public Sub New(ByVal Abreviatura As String, ByVal MaximoVariable As Double, ByVal MinimoVariable As Double, ByVal Cantidad As Double, ByVal UDMedida As String, ByVal ColorMin As Integer, ByVal ColorMax As Integer)
        ' Interprets the two integers as packed ARGB values through Color.FromArgb and then
        ' delegates to the Color overload.
        Me.New(Abreviatura, MaximoVariable, MinimoVariable, Cantidad, UDMedida, Color.FromArgb(ColorMin), Color.FromArgb(ColorMax))
    End Sub

    Public Sub New(ByVal Abreviatura As String, ByVal MaximoVariable As Double, ByVal MinimoVariable As Double, ByVal Cantidad As Double, ByVal UDMedida As String, ByVal ColorMin As Color, ByVal ColorMax As Color)
        Me.Abreviatura = Abreviatura
        Me.Cantidad = Cantidad
        Maximo = MaximoVariable
        Minimo = MinimoVariable
        Me.ColorMinimo = ColorMin
        Me.ColorMaximo = ColorMax
        Me.UDMedida = UDMedida
    End Sub
End Class

Public MustInherit Class CtrlDepositoVariablesBase
    Inherits CtrlDeposito

    ''' <summary>
    ''' Thickness of each gauge bar; CN_anchoEspacio is the gap between the inner bars.
    ''' </summary>
    Public Const CN_anchoBarraInfo As Integer = 17
    Public Const CN_anchoEspacio As Integer = 3
    Protected Const alturaArco As Integer = 10
    Private _Variables() As Variable
    Public Property Variables() As Variable()
        Get
            Return _Variables
        End Get
        Set(ByVal value As Variable())
            _Variables = value
        End Set
    End Property


    ''' <summary>
    ''' The margins around the tank outline; derived classes widen them to leave room for gauge bars
    ''' outside the tank.
    ''' </summary>
    Protected Overridable ReadOnly Property HorizontalOffset() As Integer
        Get
            Return 0
        End Get
    End Property
    Protected Overridable ReadOnly Property VerticalOffset() As Integer
        Get
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' Derived classes report through this whether their last PintarVariables drew any text labels.
    ''' </summary>
    Public Overridable ReadOnly Property TextoVisible() As Boolean
        Get
            Return False
        End Get
    End Property


    ''' <summary>
    ''' The order matters: the tank (with its volumes) is painted first, then the title over it, and
    ''' the gauge bars last.
    ''' </summary>
    Protected Overrides Sub PaintControlModel(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim graphic As Graphics = e.Graphics
        Me.PintarDeposito(graphic, e.ClipRectangle)
        Me.PintarTexto(graphic)
        Me.PintarVariables(graphic)
    End Sub

    ''' <summary>
    ''' Empty hooks; the base paints nothing until a derived class overrides them.
    ''' </summary>
    Protected Overridable Sub PintarDeposito(ByVal mGrph As Graphics, ByVal rectangle As RectangleF)
    End Sub

    Protected Overridable Sub PintarVolumenes(ByVal mGrph As Graphics, ByVal gp As GraphicsPath)

    End Sub

    Protected Overridable Sub PintarVariables(ByVal mGrph As Graphics)
    End Sub

    Protected Overridable Sub PintarTexto(ByVal mGrph As Graphics)
    End Sub

    Protected Function GetPorcentajeVariable(ByVal variable As Variable) As Double
        ' A zero range returns 0 instead of dividing by zero.
        If (variable.Maximo - variable.Minimo) = 0 Then Return 0D
        Dim porcentaje As Double
        ' Maps Cantidad linearly onto the Minimo..Maximo range; for example, with Minimo 10 and
        ' Maximo 20, a value of 15 gives 0.5.
        porcentaje = (CDbl(variable.Cantidad) - variable.Minimo) / (variable.Maximo - variable.Minimo)

        ' Values below Minimo are raised to 0; values above Maximo are not capped, so 25 in the
        ' same range gives 1.5.
        Return IIf(porcentaje < 0, 0, porcentaje)
    End Function

    ''' <summary>
    ''' Shrinks the control font to fit the measured text, checking width first and using height
    ''' only when the width already fits; for example, a 10 pt font measured 100 px wide on a 50 px
    ''' control gives factor 0.5 and 5 pt. When nothing shrinks, it returns the control's own Font,
    ''' so callers must dispose the result only if it differs.
    ''' </summary>
    Protected Overridable Function GetFont(ByVal size As SizeF) As Font
        Dim factor As Single = 1
        If Me.Width < size.Width Then
            factor = CSng(Me.Width / size.Width)
        ElseIf Me.Height < size.Height Then
            factor = CSng(Me.Height / size.Height)
        End If
        Dim f As Font = Font
        If factor <> 1 Then
            f = New Font(f.FontFamily, f.Size * factor)
        End If
        Return f
    End Function


    Public Function Clone(ByVal controlToClone As CtrlDepositoBase, ByRef controlTarget As CtrlDepositoBase) As CtrlDepositoBase
        ' Properties are enumerated on the target's type and read from the source, so a source of
        ' another type makes GetValue fail for those properties.
        Dim pi() As System.Reflection.PropertyInfo = controlTarget.GetType.GetProperties(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public)
        Dim p As System.Reflection.PropertyInfo
        For Each p In pi
            ' Each writable public instance property is copied separately, and any exception is
            ' swallowed so that one failing property does not stop the rest. WindowTarget is
            ' skipped; under Option Compare Text that name test ignores case.
            Try
                If p.CanWrite Then
                    If p.Name <> "WindowTarget" Then
                        p.SetValue(controlTarget, p.GetValue(controlToClone, Nothing), Nothing)
                    End If
                End If
            Catch ex As Exception
            End Try
        Next
        ' Returns the same object it was given as the target.
        Return controlTarget
    End Function

End Class

Public Class CtrlDepositoVariablesBarrasExteriores
    Inherits CtrlDepositoVariablesBase
    Private MTextoVisible As Boolean = False

    Protected Overrides ReadOnly Property HorizontalOffset() As Integer
        Get
            ' The 20 px margin leaves space outside the tank for the 17 px bars at each edge.
            Return 20
        End Get
    End Property

    Protected Overrides ReadOnly Property VerticalOffset() As Integer
        Get
            Return Me.HorizontalOffset
        End Get
    End Property

    Public Overrides ReadOnly Property TextoVisible() As Boolean
        Get
            Return MTextoVisible
        End Get
    End Property


    Protected Overrides Sub PintarDeposito(ByVal mGrph As Graphics, ByVal rectangle As RectangleF)
        ' With Height 100 and offsets of 20: 100 - 40 - 20 - 1 = 39 px of straight side, running
        ' from y 30 to y 69.
        Dim alturaVuelta As Integer = Me.Height - 2 * VerticalOffset - 2 * alturaArco - 1
        Dim anchuraVuelta As Integer = Me.Width - 2 * HorizontalOffset - 1
        ' Controls too narrow for the margins draw nothing at all, not even volumes.
        If anchuraVuelta <= 0 Then Return
        mGrph.SmoothingMode = SmoothingMode.AntiAlias

        Dim gp As New GraphicsPath

        gp.AddArc(HorizontalOffset, VerticalOffset, anchuraVuelta, 20, 180, 180)
        gp.AddLine(anchuraVuelta + HorizontalOffset, alturaArco + VerticalOffset, anchuraVuelta + HorizontalOffset, alturaArco + VerticalOffset + alturaVuelta)
        gp.AddArc(HorizontalOffset, (VerticalOffset + alturaVuelta), anchuraVuelta, 20, 0, 180)
        gp.AddLine(HorizontalOffset, alturaArco + VerticalOffset, HorizontalOffset, alturaArco + VerticalOffset + alturaVuelta)

        Dim r As Region = New Region(gp)
        r.Intersect(rectangle)

        mGrph.FillRegion(New SolidBrush(Color.WhiteSmoke), r)
        mGrph.DrawPath(New Pen(Color.Gray), gp)
        ' Volumes are painted from inside PintarDeposito because they need this path as their
        ' clip.
        Me.PintarVolumenes(mGrph, gp)

    End Sub

    Protected Overrides Sub PintarVolumenes(ByVal mGrph As Graphics, ByVal gp As GraphicsPath)
        If Not Me.Volumenes Is Nothing Then
            ' Bands start at the bottom margin and are sized against Capacidad over the height
            ' between the margins; for example, Height 100 gives 60 px, so Cantidad 250 of
            ' Capacidad 1000 gives 15 px. A Capacidad of 0 draws no bands.
            Dim posY As Integer = Me.Height - VerticalOffset
            Dim anchoDeposito As Integer = Me.Width - 2 * HorizontalOffset - 1


            Dim it As Volumen
            For Each it In Me.Volumenes
                Dim r2 As Region = New Region(gp)
                Dim altura As Integer = 0
                If Me.Capacidad <> 0 Then altura = CInt((Me.Height - 2 * VerticalOffset) * it.Cantidad / Me.Capacidad)
                Dim rect As New Rectangle(HorizontalOffset, posY - altura, anchoDeposito, altura)
                If rect.Width > 0 AndAlso rect.Height > 0 Then
                    r2.Intersect(rect)
                    mGrph.FillRegion(New LinearGradientBrush(rect, Color.DarkGray, it.Color, LinearGradientMode.Horizontal), r2)
                End If
                posY -= altura
            Next
        End If
    End Sub

    Protected Overrides Sub PintarVariables(ByVal mGrph As Graphics)
        ' Reset at each paint, so TextoVisible reflects only the most recent drawing.
        MTextoVisible = False
        If Me.Variables Is Nothing OrElse Me.Variables.Length = 0 Then Exit Sub
        Dim anchuraVuelta As Integer = Me.Width - 2 * Me.HorizontalOffset - 1
        Dim alturaVuelta As Integer = Me.Height - 2 * VerticalOffset - 2 * alturaArco - 1

        If Me.Variables Is Nothing Then Return
        Dim iFont As New SolidBrush(Color.Black)
        Dim sf As New StringFormat(StringFormatFlags.FitBlackBox)
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center

        Dim rect As Rectangle
        Dim rCuadrado As Rectangle


        ' Variable 0 is a horizontal bar along the control's bottom edge, filled from the left in
        ' proportion to its percentage.
        rect = New Rectangle(HorizontalOffset, Me.Height - CN_anchoBarraInfo - 1, anchuraVuelta, CN_anchoBarraInfo)
        mGrph.DrawRectangle(Pens.DarkGray, rect)
        Dim r As Region = New Region(rect)
        If Me.Variables.Length > 0 Then

            Dim porcentaje As Double = GetPorcentajeVariable(Me.Variables(0))
            If CInt(anchuraVuelta * porcentaje) <> 0 Then
                rCuadrado = New Rectangle(HorizontalOffset, (Height - CN_anchoBarraInfo), anchuraVuelta * porcentaje, CN_anchoBarraInfo - 1)
                r.Intersect(rCuadrado)
                mGrph.FillRegion(New LinearGradientBrush(rCuadrado, Me.Variables(0).ColorMinimo, Me.Variables(0).ColorMaximo, LinearGradientMode.Horizontal), r)
            End If
            ' Labels appear only when the bar is wider than 65 px: the value is centred 15 px
            ' short of the right end and the abbreviation 10 px from the left.
            If anchuraVuelta > 65 Then
                mGrph.DrawString(CStr(Me.Variables(0).Cantidad), Font, iFont, rect.X + (anchuraVuelta - 15), rect.Y + 10, sf)
                mGrph.DrawString(Me.Variables(0).Abreviatura, Font, iFont, rect.X + 10, rect.Y + 10, sf)
                MTextoVisible = True
            End If
        End If

        ' Variable 1 uses the same horizontal layout along the control's top edge.
        rect = New Rectangle(HorizontalOffset, 0, anchuraVuelta, CN_anchoBarraInfo)
        mGrph.DrawRectangle(Pens.DarkGray, rect)

        r = New Region(rect)
        If Me.Variables.Length > 1 Then
            Dim porcentaje As Double = GetPorcentajeVariable(Me.Variables(1))
            If CInt(anchuraVuelta * porcentaje) <> 0 Then
                rCuadrado = New Rectangle(HorizontalOffset, 1, anchuraVuelta * porcentaje, CN_anchoBarraInfo - 1)
                r.Intersect(rCuadrado)
                mGrph.FillRegion(New LinearGradientBrush(rCuadrado, Me.Variables(1).ColorMinimo, Me.Variables(1).ColorMaximo, LinearGradientMode.Horizontal), r)
            End If
            If anchuraVuelta > 65 Then
                mGrph.DrawString(CStr(Me.Variables(1).Cantidad), Font, iFont, rect.X + (anchuraVuelta - 15), rect.Y + 10, sf)
                mGrph.DrawString(Me.Variables(1).Abreviatura, Font, iFont, rect.X + 10, rect.Y + 10, sf)
                MTextoVisible = True
            End If
        End If

        ' From here on the strings are drawn vertically for the side bars.
        sf.FormatFlags = StringFormatFlags.DirectionVertical

        ' Variable 3 is a vertical bar at the right edge spanning the tank's straight side, filled
        ' upward from its bottom.
        rect = New Rectangle(Width - CN_anchoBarraInfo - 1, Me.VerticalOffset + 10, CN_anchoBarraInfo, alturaVuelta)
        mGrph.DrawRectangle(Pens.DarkGray, rect)
        '---------Variable 3
        r = New Region(rect)
        If Me.Variables.Length > 3 Then
            Dim porcentaje As Double = GetPorcentajeVariable(Me.Variables(3))
            If CInt(alturaVuelta * porcentaje) <> 0 Then
                rCuadrado = New Rectangle(Width - CN_anchoBarraInfo, Me.VerticalOffset + 10 + alturaVuelta - CInt(alturaVuelta * porcentaje), CN_anchoBarraInfo - 1, CInt(alturaVuelta * porcentaje))
                r.Intersect(rCuadrado)
                mGrph.FillRegion(New LinearGradientBrush(rCuadrado, Me.Variables(3).ColorMinimo, Me.Variables(3).ColorMaximo, LinearGradientMode.Vertical), r)
            End If
            ' In the vertical bars the value sits near the top and the abbreviation near the
            ' bottom, shown only when the bar is taller than 65 px.
            If alturaVuelta > 65 Then
                mGrph.DrawString(CStr(Me.Variables(3).Cantidad), Font, iFont, rect.X + (rect.Width / 2), rect.Y + 15, sf)
                mGrph.DrawString(Me.Variables(3).Abreviatura, Font, iFont, rect.X + (rect.Width / 2), rect.Y + (rect.Height - 15), sf)

                MTextoVisible = True
            End If
        End If
        '--------Variable 2
        rect = New Rectangle(0, Me.VerticalOffset + 10, CN_anchoBarraInfo, alturaVuelta)
        ' Variable 2 uses the same vertical layout at the left edge; variables beyond index 3 are
        ' not drawn.
        mGrph.DrawRectangle(Pens.DarkGray, rect)
        r = New Region(rect)
        If Me.Variables.Length > 2 Then

            Dim porcentaje As Double = GetPorcentajeVariable(Me.Variables(2))
            If CInt(alturaVuelta * porcentaje) <> 0 Then
                rCuadrado = New Rectangle(1, Me.VerticalOffset + 10 + alturaVuelta - CInt(alturaVuelta * porcentaje), CN_anchoBarraInfo - 1, CInt(alturaVuelta * porcentaje))
                r.Intersect(rCuadrado)
                mGrph.FillRegion(New LinearGradientBrush(rCuadrado, Me.Variables(2).ColorMinimo, Me.Variables(2).ColorMaximo, LinearGradientMode.Vertical), r)
            End If
            If alturaVuelta > 65 Then

                mGrph.DrawString(CStr(Me.Variables(2).Cantidad), Font, iFont, rect.X + (rect.Width / 2), rect.Y + 15, sf)
                mGrph.DrawString(Me.Variables(2).Abreviatura, Font, iFont, rect.X + (rect.Width / 2), rect.Y + (rect.Height - 15), sf)
                MTextoVisible = True
            End If
        End If

    End Sub

    Protected Overrides Sub PintarTexto(ByVal mGrph As Graphics)

        Dim iFont As New SolidBrush(Color.Black)
        Dim tSize As SizeF = mGrph.MeasureString(Me.Text, Font)
        Dim factor As Single = 1
        ' Same scaling rule as GetFont, computed inline.
        If Me.Width < tSize.Width Then
            factor = CSng(Me.Width / tSize.Width)
        ElseIf Me.Height < tSize.Height Then
            factor = CSng(Me.Height / tSize.Height)
        End If
        Dim f As Font = Me.Font

        If factor <> 1 Then
            f = New Font(f.FontFamily, f.Size * factor)
        End If
        ' The text band is vertically centred and spans the width between the horizontal margins.
        Dim rectText As New RectangleF(Me.HorizontalOffset, (Height - tSize.Height) / 2, Me.Width - (2 * Me.HorizontalOffset), tSize.Height)

        Dim sf As New StringFormat(StringFormatFlags.FitBlackBox)
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center
        mGrph.DrawString(Me.Text, f, iFont, rectText, sf)
        ' Only a font created here is disposed; the control's own Font is left alone.
        If factor <> 1 Then f.Dispose()

    End Sub

End Class

Public Class CtrlDepositoVariablesBarrasInteriores
    Inherits CtrlDepositoVariablesBase
    Private MTextoVisible As Boolean = False
    ''' <summary>
    ''' The upper limit on filled bars in the right half of the tank.
    ''' </summary>
    Public Const CN_MaxVariables As Integer = 4

    Protected Overrides ReadOnly Property HorizontalOffset() As Integer
        Get
            Return 5
        End Get
    End Property

    Protected Overrides ReadOnly Property VerticalOffset() As Integer
        Get
            Return Me.HorizontalOffset
        End Get
    End Property

    Public Overrides ReadOnly Property TextoVisible() As Boolean
        Get
            Return MTextoVisible
        End Get
    End Property


    Protected Overrides Sub PintarDeposito(ByVal mGrph As Graphics, ByVal rectangle As RectangleF)
        Dim alturaVuelta As Integer = Me.Height - 2 * VerticalOffset - 2 * alturaArco - 1
        Dim anchuraVuelta As Integer = Me.Width - 2 * HorizontalOffset - 1
        If anchuraVuelta <= 0 Then Return
        mGrph.SmoothingMode = SmoothingMode.AntiAlias

        Dim gp As New GraphicsPath

        gp.AddArc(HorizontalOffset, VerticalOffset, anchuraVuelta, 20, 180, 180)
        gp.AddLine(anchuraVuelta + HorizontalOffset, alturaArco + VerticalOffset, anchuraVuelta + HorizontalOffset, alturaArco + VerticalOffset + alturaVuelta)
        gp.AddArc(HorizontalOffset, (VerticalOffset + alturaVuelta), anchuraVuelta, 20, 0, 180)
        gp.AddLine(HorizontalOffset, alturaArco + VerticalOffset, HorizontalOffset, alturaArco + VerticalOffset + alturaVuelta)

        Dim r As Region = New Region(gp)
        r.Intersect(rectangle)

        mGrph.FillRegion(New SolidBrush(Color.WhiteSmoke), r)
        mGrph.DrawPath(New Pen(Color.Gray), gp)

        Me.PintarVolumenes(mGrph, gp)
    End Sub

    Protected Overrides Sub PintarVolumenes(ByVal mGrph As Graphics, ByVal gp As GraphicsPath)

        Dim anchoDeposito As Integer = Me.Width - 2 * HorizontalOffset - 1
        Dim posY As Integer = Me.Height - VerticalOffset
        Dim rect As Rectangle

        If Not Me.Variables Is Nothing AndAlso Me.Variables.Length > 0 Then
            ' When variables exist, the tank is split, with volumes confined to the left half; for
            ' example, Width 100 gives 89 / 2 = 44.5, which VB rounds to 44, so the divider is
            ' drawn at x 49.
            anchoDeposito = anchoDeposito / 2
            mGrph.DrawLine(Pens.DarkGray, anchoDeposito + HorizontalOffset, posY - 1, anchoDeposito + HorizontalOffset, VerticalOffset + 1)
        End If

        If Not Me.Volumenes Is Nothing Then
            Dim it As Volumen
            For Each it In Me.Volumenes
                Dim r2 As Region = New Region(gp)
                Dim altura As Integer = 0
                ' Same Capacidad-based band height as the outer-bar kind, but using the 5 px
                ' margin.
                If Me.Capacidad <> 0 Then altura = CInt((Me.Height - 2 * VerticalOffset) * it.Cantidad / Me.Capacidad)
                rect = New Rectangle(HorizontalOffset, posY - altura, anchoDeposito, altura)
                If rect.Width > 0 AndAlso rect.Height > 0 Then
                    r2.Intersect(rect)
                    mGrph.FillRegion(New LinearGradientBrush(rect, Color.DarkGray, it.Color, LinearGradientMode.Horizontal), r2)
                End If
                posY -= altura
            Next
        End If


    End Sub

    Protected Overrides Sub PintarTexto(ByVal mGrph As Graphics)

        Dim iFont As New SolidBrush(Color.Black)
        Dim tSize As SizeF = mGrph.MeasureString(Me.Text, Font)
        Dim f As Font = Me.GetFont(tSize)
        ' The title is centred in the left half beside the bars, or across the full width when
        ' there are no variables.
        Dim rectText As New RectangleF(Me.HorizontalOffset, (Height - tSize.Height) / 2, (Me.Width - (2 * Me.HorizontalOffset)) / 2, tSize.Height)
        If Variables Is Nothing OrElse Variables.Length = 0 Then
            rectText = New RectangleF(Me.HorizontalOffset, (Height - tSize.Height) / 2, Me.Width - (2 * Me.HorizontalOffset), tSize.Height)
        End If
        Dim sf As New StringFormat(StringFormatFlags.FitBlackBox)
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center
        mGrph.DrawString(Me.Text, f, iFont, rectText, sf)
        ' Disposes the font only when GetFont created a scaled one.
        If Not f Is Me.Font Then f.Dispose()

    End Sub

    Protected Overrides Sub PintarVariables(ByVal mGrph As Graphics)
        MTextoVisible = False
        If Me.Variables Is Nothing OrElse Me.Variables.Length = 0 Then Exit Sub

        ' Bars occupy the right half: Width 100 gives anchoDeposito 44 and each bar 44 / 4 - 3 - 1
        ' = 7 px wide.
        Dim anchoDeposito As Integer = (Me.Width - 2 * HorizontalOffset - 1) / 2
        Dim anchoVariable As Integer = anchoDeposito / 4 - 3 - 1
        If Me.Variables Is Nothing Then Return

        Dim rect As Rectangle
        Dim rCuadrado As Rectangle

        Dim alturaBarra As Integer
        Dim alturaInicioVar As Integer
        alturaInicioVar = Me.VerticalOffset + 10
        ' The bars start 10 px below the top margin and leave the same space at the bottom; Height
        ' 100 gives 100 - 30 = 70 px.
        alturaBarra = Me.Height - 2 * (Me.VerticalOffset + 10)
        Dim numVar As Integer
        Dim posX As Integer
        Dim posYFin As Integer

        numVar = 0
        posX = 2
        posYFin = anchoDeposito - CN_anchoEspacio
        ' Slots are laid out left to right until the half-width (less one gap) is used or four
        ' bars are filled; with the widths above, slots start at posX 2, 12, 22 and 32.
        Do While (posX < posYFin AndAlso numVar < CN_MaxVariables)
            rect = New Rectangle(posX + anchoDeposito + HorizontalOffset, alturaInicioVar, anchoVariable, alturaBarra)

            mGrph.DrawRectangle(Pens.LightGray, rect)
            ' Slots beyond the available variables still draw their empty outlines, because the
            ' loop keeps advancing posX while numVar stays put.
            If numVar < Me.Variables.Length Then
                Dim porcentaje As Double = GetPorcentajeVariable(Variables(numVar))
                Dim alturaCuadrado As Integer = CInt(porcentaje * alturaBarra)
                If alturaCuadrado <> 0 AndAlso rect.Width > 0 AndAlso rect.Height > 0 Then
                    Dim rReg As Region = New Region(rect)
                    rCuadrado = New Rectangle(posX + anchoDeposito + HorizontalOffset, alturaInicioVar + (alturaBarra - (alturaCuadrado)), anchoVariable, alturaCuadrado)
                    rReg.Intersect(rCuadrado)

                    ' The fill rises from the bar's bottom, and the vertical gradient runs from
                    ' ColorMaximo at its top to ColorMinimo at its base.
                    mGrph.FillRegion(New LinearGradientBrush(rCuadrado, Variables(numVar).ColorMaximo, Variables(numVar).ColorMinimo, LinearGradientMode.Vertical), rReg)
                End If

                ' Labels need bars at least 25 px wide and more than 60 px tall.
                If anchoVariable >= 25 AndAlso alturaBarra > 60 Then
                    Dim iFont2 As New SolidBrush(Color.Black)
                    Dim sf2 As New StringFormat(StringFormatFlags.FitBlackBox)
                    sf2.Alignment = StringAlignment.Center
                    sf2.LineAlignment = StringAlignment.Center

                    mGrph.DrawString(CStr(Me.Variables(numVar).Cantidad), Font, iFont2, rect.X + (anchoVariable / 2), rect.Y + 10, sf2)
                    mGrph.DrawString(Me.Variables(numVar).Abreviatura, Font, iFont2, rect.X + (anchoVariable / 2), rect.Y + alturaBarra - 20, sf2)
                    MTextoVisible = True
                End If
                numVar += 1
            End If

            ' Advances one bar width plus the gap to the next slot.
            posX += anchoVariable + CN_anchoEspacio
        Loop
    End Sub
End Class
