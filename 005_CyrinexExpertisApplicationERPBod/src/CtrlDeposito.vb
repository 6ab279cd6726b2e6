' Draws a tank as a vessel with rounded ends whose fill is split into bands, one per entry of
' Volumenes, stacked upward from the bottom in proportion to each amount over Capacidad. It then
' outlines the vessel and centres the control's text, shrinking the font when the text does not
' fit. Hit-testing returns a volume only when there is exactly one.
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D

Partial Public Class CtrlDeposito
    Inherits CtrlDepositoBase

    ''' <summary>
    ''' This is half the height of the end arcs (GRANDE), so the straight sides run from the middle
    ''' of the top arc to the middle of the bottom one.
    ''' </summary>
    Private Const RADIO_CURVATURA As Integer = 10

    Protected Overrides Sub PaintControlModel(ByVal e As System.Windows.Forms.PaintEventArgs)
        Const MARGEN_INF As Integer = 20

        Const GRANDE As Integer = 20

        ' Leaves MARGEN_INF plus 1 px at the bottom, so the bottom arc drawn at y = Alto with
        ' height 20 ends on the last pixel row.
        Dim Alto As Integer = Height - MARGEN_INF - 1
        Dim Ancho As Integer = Width - 1

        If Ancho <= 0 Then Exit Sub

        Dim graph As Graphics = e.Graphics
        graph.SmoothingMode = SmoothingMode.AntiAlias

        ' Pintar la forma
        Dim myPath As New GraphicsPath
        myPath.AddArc(0, 0, Ancho, GRANDE, 180, 180)
        myPath.AddLine(Ancho, RADIO_CURVATURA, Ancho, RADIO_CURVATURA + Alto)
        myPath.AddArc(0, 0 + Alto, Ancho, GRANDE, 0, 180)
        myPath.AddLine(0, RADIO_CURVATURA, 0, RADIO_CURVATURA + Alto)
        Dim strF As New StringFormat(StringFormatFlags.FitBlackBox)
        strF.Alignment = StringAlignment.Center
        strF.LineAlignment = StringAlignment.Center
        Dim b As New SolidBrush(Color.Black)
        Dim Region As New Region(myPath)
        ' The background is filled only where the shape meets the area being repainted.
        Region.Intersect(e.ClipRectangle)
        Using fondo As New SolidBrush(Color.WhiteSmoke)
            graph.FillRegion(fondo, Region)
        End Using
        ' Pintar cada uno de los volumenes con el color correspondiente
        If Not Volumenes Is Nothing Then
            ' Bands stack upward from the bottom edge. E.g. Height 120, Capacidad 1000 and
            ' Cantidad 250 give a 30 px band from y 90 to 120, and the next band starts at 90.
            Dim actualY As Integer = Height
            For Each Volume As Volumen In Volumenes

                Dim curRegion As New Region(myPath)
                Dim altoMiV As Integer = Height * Volume.Cantidad / Capacidad
                Dim RectV As New Rectangle(0, actualY - altoMiV, Width, altoMiV)
                ' Empty bands are skipped, and each band is clipped to the vessel shape before
                ' filling.
                If RectV.Width > 0 AndAlso RectV.Height > 0 Then
                    curRegion.Intersect(RectV)
                    Using grad As New LinearGradientBrush(RectV, Color.DarkGray, Volume.Color, LinearGradientMode.Horizontal)
                        graph.FillRegion(grad, curRegion)
                    End Using
                End If
                curRegion.Dispose()
                actualY -= altoMiV
            Next
        End If

        Using borde As New Pen(Color.Gray)
            graph.DrawPath(borde, myPath)
        End Using

        'Pintar el texto
        Dim TextSize As SizeF = graph.MeasureString(Text, Font)

        Dim scale As Single = 1

        ' Only one ratio is applied, and width takes precedence: text that is too wide shrinks by
        ' Width / text width even if it is also too tall.
        If Width < TextSize.Width Then
            scale = Width / TextSize.Width
        ElseIf Height < TextSize.Height Then
            scale = Height / TextSize.Height
        End If

        Dim Fuente As Font = Font
        If scale <> 1 Then Fuente = New Font(Fuente.FontFamily, Fuente.Size * scale)

        Dim rctText As New RectangleF(0, (Height - TextSize.Height) / 2, Width, TextSize.Height)

        graph.DrawString(Text, Fuente, b, rctText, strF)
        ' Only a font created here is disposed; the control's own Font is left alone.
        If scale <> 1 Then Fuente.Dispose()
        b.Dispose()
        strF.Dispose()
        Region.Dispose()
        myPath.Dispose()

        MyBase.PaintControlModel(e)

    End Sub

    ''' <summary>
    ''' The point is ignored: with exactly one volume that volume is returned, otherwise Nothing.
    ''' </summary>
    Public Overrides Function GetVolumenFromPoint(ByVal p As System.Drawing.Point) As Volumen

        If Not Me.Volumenes Is Nothing Then
            If Me.Volumenes.Length = 1 Then
                Return Me.Volumenes(0)
            End If
        End If

    End Function
End Class
