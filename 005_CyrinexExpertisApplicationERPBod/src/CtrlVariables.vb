' Paints a detail view of a deposit's variables as a bold heading followed by one horizontal bar
' per variable, stacked downward. The constructor passes a source deposit control and this
' instance to Clone, then docks the control to fill its parent. PintarVariables lays out the rows
' and calls PintarVariable for each, stopping when the rows would pass the bottom margin.
Option Compare Text

Imports System.Drawing.Drawing2D

Public Class CtrlVariables
    Inherits CtrlDepositoVariablesBase

#Region " Atributos cacheables "
    ''' <summary>
    ''' Height in pixels of each variable's bar row.
    ''' </summary>
    Private Const CN_AnchoBarraInfo As Integer = 15
#End Region

#Region " Diseñador "
    Public Sub New(ByVal ctrlDepositoOrigen As CtrlDeposito)
        MyBase.New()
        Me.Clone(ctrlDepositoOrigen, Me)

        Me.Dock = DockStyle.Fill
    End Sub
#End Region

#Region " Propiedades "
    Protected Overrides ReadOnly Property HorizontalOffset() As Integer
        Get
            Return 5
        End Get
    End Property
    Protected Overrides ReadOnly Property VerticalOffset() As Integer
        Get
            Return 2
        End Get
    End Property
#End Region

#Region " Métodos "
    Protected Overrides Sub PintarVariables(ByVal mGrph As Graphics)
        If Me.Variables Is Nothing OrElse Me.Variables.Length = 0 Then
            Exit Sub
        End If

        Dim fuente As New Font(Me.Font, System.Drawing.FontStyle.Bold)
        Dim texto As String = String.Format("VARIABLES DISEÑO - {0}", Me.DescDeposito)
        Dim posY As Integer
        Dim currentVariable As Integer
        Dim sze As System.Drawing.SizeF

        mGrph.DrawString(texto, fuente, System.Drawing.Brushes.Black, CSng(Me.HorizontalOffset), CSng(Me.VerticalOffset))

        ' The first row sits below the measured heading; a heading 14 pixels high gives 15 + 2 +
        ' 14 = 31.
        posY = CInt(CN_AnchoBarraInfo + Me.VerticalOffset + mGrph.MeasureString(texto, fuente).Height)
        currentVariable = 0
        ' Rows advance 17 pixels each; with a height of 100 the limit is 96, so rows go at 31, 48,
        ' 65 and 82, and the next one, at 99, is not drawn.
        While currentVariable < Me.Variables.Length AndAlso posY < (Me.Height - 2 * Me.VerticalOffset)
            Me.PintarVariable(mGrph, Me.Variables(currentVariable), posY)
            posY += Me.VerticalOffset + CtrlVariables.CN_AnchoBarraInfo
            currentVariable += 1
        End While
        fuente.Dispose()

    End Sub

    Protected Sub PintarVariable(ByVal mGrph As Graphics, ByVal variable As Variable, ByVal currentVerticalOffset As Integer)
        Dim anchura As Integer
        Dim rectVariable As Rectangle
        Dim alto As Integer
        Dim pctvariable As Double

        ' Both side margins are removed, so a width of 210 gives a 200-pixel bar.
        anchura = Me.Width - 2 * Me.HorizontalOffset
        'Cuadrado entero
        rectVariable = New Rectangle(Me.HorizontalOffset, currentVerticalOffset, anchura, CtrlVariables.CN_AnchoBarraInfo)
        mGrph.DrawRectangle(System.Drawing.Pens.DarkGray, rectVariable)

        'Cuadrado de la cantidad
        pctvariable = Me.GetPorcentajeVariable(variable)
        ' Despite its name, alto is the fill width; 0.25 of 200 gives 50 pixels, and zero skips
        ' the fill.
        alto = CInt(pctvariable * anchura)
        If alto <> 0 Then
            Dim regionRelleno As New Region(rectVariable)
            Dim rectVariable2 As New Rectangle(Me.HorizontalOffset, currentVerticalOffset, alto, CtrlVariables.CN_AnchoBarraInfo)
            regionRelleno.Intersect(rectVariable2)
            ' The horizontal gradient runs from ColorMinimo at the left to ColorMaximo at the
            ' fill's right edge.
            Using brochaRelleno As New Drawing2D.LinearGradientBrush(rectVariable2, variable.ColorMinimo, variable.ColorMaximo, LinearGradientMode.Horizontal)
                mGrph.FillRegion(brochaRelleno, regionRelleno)
            End Using
            regionRelleno.Dispose()
        End If

        Dim texto As String = String.Format("{0}: {1} {2}", variable.Abreviatura, variable.Cantidad, variable.UDMedida)
        ' GetFont receives the text's size as measured in the control's own font.
        Dim fuente As Font = Me.GetFont(mGrph.MeasureString(texto, Me.Font))
        mGrph.DrawString(texto, fuente, System.Drawing.Brushes.Black, CSng(Me.HorizontalOffset), CSng(currentVerticalOffset))
        ' The control's own font is shared, so only a separate font returned by GetFont is
        ' disposed here.
        If Not fuente Is Me.Font Then fuente.Dispose()

    End Sub
#End Region

End Class
