' Draws a deposit's variables as up to four vertical bar gauges side by side across the control's
' width, each filled from the bottom in proportion to the percentage that GetPorcentajeVariable
' returns. The base class supplies Variables, the percentage and the fonts, and calls
' PintarVariables, which this class overrides. The quantity and abbreviation labels appear only
' when each slot is wide and tall enough.
Option Compare Text

Imports System.Drawing.Drawing2D

Public Class CtrlDepositoVariablesBarras
    Inherits CtrlDepositoVariablesBase

#Region " Constantes "
    ''' <summary>
    ''' Caps how many bar slots the paint loop draws, whatever the width.
    ''' </summary>
    Public Const CN_MaxVariables As Integer = 4
#End Region

#Region " Diseñador "
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
    End Sub
#End Region

#Region " Propiedades "
    Protected Overrides ReadOnly Property HorizontalOffset() As Integer
        Get
            Return 2
        End Get
    End Property
    Protected Overrides ReadOnly Property VerticalOffset() As Integer
        Get
            Return Me.HorizontalOffset
        End Get
    End Property
#End Region

#Region " Métodos "
    ''' <summary>
    ''' Slots left over once the variables run out still get their gray outline, because the loop
    ''' only stops on width or on the count of drawn variables.
    ''' </summary>
    Protected Overrides Sub PintarVariables(ByVal mGrph As Graphics)
        If Me.Variables Is Nothing OrElse Me.Variables.Length = 0 Then
            Exit Sub
        End If

        Dim anchura, ancho, porcion As Integer
        Dim grosorLinea, currentVariable, currentOffset, stepoffset, anchoCtrl, stopOffset As Integer
        Dim altoMax, alto As Integer
        Dim pctVariable As Double
        Dim rectVariable, rectVariable2 As Rectangle
        Dim regionRelleno As Region

        anchura = Me.Width
        grosorLinea = 1
        ' VB's "/" divides as floating point and the assignment then rounds; width 100 gives 25 -
        ' 3 - 1 = 21 pixels per bar, and width 140 gives 31.
        porcion = (anchura) / 4 - 3 - grosorLinea

        If Me.Variables Is Nothing Then Exit Sub

        'Bucle para pintar las n variables
        currentOffset = Me.VerticalOffset
        altoMax = (Me.Height - 2 * Me.VerticalOffset)

        currentVariable = 0
        stepoffset = 2
        stopOffset = anchura - 3
        ' With width 100, the slots start at 2, 26, 50 and 74, and stopOffset is 97.
        While stepoffset < stopOffset AndAlso currentVariable < CN_MaxVariables

            'Label descripcion
            rectVariable = New Rectangle(stepoffset + Me.HorizontalOffset, currentOffset, porcion, altoMax)
            mGrph.DrawRectangle(System.Drawing.Pens.LightGray, rectVariable)

            If currentVariable < Me.Variables.Length Then
                pctVariable = Me.GetPorcentajeVariable(Me.Variables(currentVariable))
                ' For example, 0.5 of an altoMax of 56 gives a 28-pixel fill starting 28 pixels
                ' below the top of the outline.
                alto = CInt(pctVariable * altoMax)
                If alto = 0 Then
                    'Nada
                Else
                    regionRelleno = New Region(rectVariable)
                    rectVariable2 = New Rectangle(stepoffset + Me.HorizontalOffset, currentOffset + (altoMax - alto), porcion, alto)
                    ' Intersecting with the outline keeps the fill inside the slot, even when alto
                    ' is larger than altoMax.
                    regionRelleno.Intersect(rectVariable2)
                    ' The vertical gradient runs from ColorMaximo at the top of the fill to
                    ' ColorMinimo at its base.
                    Using brochaRelleno As New Drawing2D.LinearGradientBrush(rectVariable2, Me.Variables(currentVariable).ColorMaximo, Me.Variables(currentVariable).ColorMinimo, LinearGradientMode.Vertical)
                        mGrph.FillRegion(brochaRelleno, regionRelleno)
                    End Using
                    regionRelleno.Dispose()
                End If

                ' A width of 21 (from width 100) fails this test, so narrow controls show bars
                ' without text.
                If porcion >= 25 AndAlso altoMax > 60 Then
                    Dim fnt As New System.Drawing.SolidBrush(Color.Black)
                    Dim strFormat As New StringFormat(StringFormatFlags.FitBlackBox)
                    strFormat.Alignment = StringAlignment.Center
                    strFormat.LineAlignment = StringAlignment.Center

                    ' The quantity is centred 10 pixels below the top of the slot, and the
                    ' abbreviation 20 pixels above its bottom.
                    mGrph.DrawString(CStr(Me.Variables(currentVariable).Cantidad), Me.Font, fnt, rectVariable.X + (porcion / 2), rectVariable.Y + 10, strFormat)
                    mGrph.DrawString(Me.Variables(currentVariable).Abreviatura, Me.Font, fnt, rectVariable.X + (porcion / 2), rectVariable.Y + altoMax - 20, strFormat)
                    fnt.Dispose()
                    strFormat.Dispose()
                End If
                currentVariable += 1
            End If
            stepoffset += porcion + 3
        End While
    End Sub
#End Region

End Class
