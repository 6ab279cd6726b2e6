' Draws a detailed cross-section of a barrel stack: each barrel is a circle placed by Disposicion
' and colored by its Volumen, and volumes under the mouse are highlighted and labeled. On first
' paint InitBars builds the Barrica array: NBar sets the count, each barrel gets a column, row and
' half-diameter offset, the array is optionally sorted into fill order, and GetVolumen assigns
' volumes in that order. Paintt sizes the circles to the largest diameter that fits, rotating for
' Respaldo, and merges each volume's barrels into one region for tinting and labeling.
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class CtrlPilaBarricasDet
    Inherits CtrlDepositoBase

    Public Base As Integer, Altura As Integer, Cima As Integer
    Public Disposicion As DiposicionBarrica = DiposicionBarrica.Vertical
    Public Orientacion As OrientacionBarrica = OrientacionBarrica.Frente
    Public Llenado As LlenadoBarrica = LlenadoBarrica.PorFilas
    ''' <summary>
    ''' Starting empty makes the first paint run InitBars. Layout settings are read only at that
    ''' point.
    ''' </summary>
    Private Bars() As Barrica = New Barrica() {}
    ''' <summary>
    ''' Circle diameter in pixels from the last paint. Hit testing reuses it, so it is 0 until the
    ''' control has painted.
    ''' </summary>
    Private mDiametro As Integer
    Public DisplayText As Boolean = True

    Protected Overrides Sub PaintControlModel(ByVal e As PaintEventArgs)
        Paintt(e.Graphics)
        MyBase.PaintControlModel(e)
    End Sub
    ''' <summary>
    ''' Public, so the drawing can be rendered onto any Graphics. Whichever branch runs, a Respaldo
    ''' rotation is undone before returning.
    ''' </summary>
    Public Sub Paintt(ByVal mGrph As Drawing.Graphics)

        If Bars.Length = 0 Then InitBars()

        mGrph.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

        Using pn As New Drawing.Pen(Drawing.Color.Gray, 2)
            mGrph.DrawLine(pn, 0, 0, Width, 0)
        End Using

        ' One region per entry of Volumenes, indexed by Volumen.Index, so each Index must be a
        ' valid position in that array.
        Dim Regions(-1) As Drawing.Region
        If Not Volumenes Is Nothing Then ReDim Regions(Volumenes.Length - 1)
        Dim mIndexS As Integer = -1
        Dim rW As Integer = Width, rH As Integer = Height, rFloor As Integer = Height - 1, rLeft As Integer = 0
        Dim rBase As Single = Base
        ' Ladrillo shifts alternate rows by half a diameter, so a row needs Base + 0.5 diameters
        ' of room.
        If Disposicion = DiposicionBarrica.Ladrillo Then
            rBase += 0.5F
        End If
        ' rColumns and rFilas are pixel sizes, not counts: the widest diameter that fits the base
        ' across and Altura rows up. Example: Width 401, Height 101, Base 8, Altura 4 give 50 and
        ' 25, so mDiametro is 25.
        Dim rColumns As Integer = CInt(Int((Width - 1) / rBase))
        Dim rFilas As Integer = (Height - 1) \ Altura

        If Orientacion = OrientacionBarrica.Frente Then

        Else

            rColumns = (Width - 1) \ Altura
            rFilas = CInt(Int((Height - 1) / rBase))

            ' Rotating and then prepending the translation maps drawing (x, y) to device (Height -
            ' y, x). The base therefore runs along the control's height; GetVolumenFromPoint
            ' applies the inverse mapping.
            mGrph.RotateTransform(90)
            mGrph.TranslateTransform(0, -Height)

        End If

        If rColumns < rFilas Then
            mDiametro = rColumns
        Else
            mDiametro = rFilas
        End If

        ' Frente starts at 0. Respaldo pushes the row to the far end of the rotated axis.
        rLeft = GetLeft(mDiametro)

        If mDiametro > 0 Then

            For i As Integer = 0 To Bars.Length - 1
                Dim r As Rectangle = GetBarrRect(Bars(i), mDiametro, rFloor, rLeft)
                mGrph.DrawArc(Pens.Gray, r, 0, 360)
                Using br As New SolidBrush(Bars(i).Color)
                    mGrph.FillEllipse(br, r)
                End Using

                ' Keeps the Index of the last selected barrel's volume. SetSelected marks every
                ' barrel of one volume, so any of them identifies it.
                If Bars(i).Selected Then mIndexS = Bars(i).Volumen.Index

                If Not Bars(i).Volumen Is Nothing Then
                    ' Each barrel adds its bounding square, enlarged by a pixel, so neighboring
                    ' squares of the same volume overlap into one block.
                    r.Inflate(1, 1)
                    If Regions(Bars(i).Volumen.Index) Is Nothing Then
                        Regions(Bars(i).Volumen.Index) = New Drawing.Region(r)
                    Else
                        Regions(Bars(i).Volumen.Index).Union(r)
                    End If
                End If
            Next

            If mIndexS >= 0 Then
                Dim v As Volumen = Volumenes(mIndexS)
                ' Translucent blue (alpha 50) over the selected volume's region lets the barrel
                ' colors show through.
                Using brSel As New SolidBrush(Color.FromArgb(50, Color.Blue))
                    mGrph.FillRegion(brSel, Regions(mIndexS))
                End Using
            End If

            'Display each volume's text at the middle of its region
            If DisplayText Then
                mGrph.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
                Dim sg As New StringFormat(StringFormatFlags.FitBlackBox)
                sg.Alignment = StringAlignment.Center
                sg.LineAlignment = StringAlignment.Center

                Dim fn As New Font(Font.FontFamily, 11, FontStyle.Bold, GraphicsUnit.Point)

                For i As Integer = 0 To Regions.Length - 1

                    If Not Regions(i) Is Nothing Then

                        ' n counts whole barrels: Cantidad divided by the per-barrel capacity,
                        ' using integer division. Example: Cantidad 450, Capacidad 1000, NBar 8
                        ' gives 450 \ 125 = 3.
                        Dim n As Integer = CLng(Volumenes(i).Cantidad) \ CLng(Capacidad / NBar)
                        Dim sText As String = Volumenes(i).Text
                        If n > 0 Then
                            sText &= " (" & n & ")"
                        End If

                        ' The label is centered in the bounds of the volume's region, measured in
                        ' the current, possibly rotated, transform.
                        mGrph.DrawString(sText, fn, Brushes.Black, Regions(i).GetBounds(mGrph), sg)

                    End If

                Next
                fn.Dispose()
                sg.Dispose()
            End If

            'Restore the transformation
            If Orientacion = OrientacionBarrica.Respaldo Then
                ' Undoes the two transforms in reverse order so the stack name below is drawn
                ' upright.
                mGrph.TranslateTransform(0, Height)
                mGrph.RotateTransform(-90)
            Else

            End If

            If DisplayText Then
                'Draw the stack name with its barrel count, centered at the top
                Dim sName As String = Name & " (" & NBar() & ")"
                Dim sz As SizeF = mGrph.MeasureString(sName, Font)
                Dim w As Integer = CInt(sz.Width)
                Using fnName As New Font(Font, FontStyle.Bold)
                    mGrph.DrawString(sName, fnName, Brushes.Black, Width / 2 - w / 2, 0)
                End Using
            End If

            ' Regions are rebuilt on every paint, so they are disposed here.
            For Each rg As Drawing.Region In Regions
                If Not rg Is Nothing Then rg.Dispose()
            Next

        ElseIf Orientacion = OrientacionBarrica.Respaldo Then
            mGrph.TranslateTransform(0, Height)
            mGrph.RotateTransform(-90)
        End If

    End Sub

    ''' <summary>
    ''' Sizes come from the mDiametro field. Row 0 sits on floor and rows rise upward, while dlt
    ''' shifts a barrel right by half diameters, with CInt rounding half to even. Example: diameter
    ''' 25, floor 100, Col 2, Fila 1, dlt 1 gives x = 50 + 12 = 62 and y = 100 - 50 = 50.
    ''' </summary>
    Private Function GetBarrRect(ByVal Barr As Barrica, ByVal Diametro As Integer, ByVal floor As Integer, ByVal nLeft As Integer) As Rectangle

        Dim rOddPar As Integer = CInt((mDiametro / 2) * Barr.dlt)
        Dim rW As Integer = nLeft + mDiametro * Barr.Col + rOddPar
        Dim rH As Integer = floor - mDiametro * (Barr.Fila + 1)

        Dim r As New Rectangle(rW, rH, mDiametro, mDiametro)

        GetBarrRect = r

    End Function

    ''' <summary>
    ''' Any orientation other than Respaldo falls through and returns 0.
    ''' </summary>
    Private Function GetLeft(ByVal Diametro As Integer) As Integer
        If Orientacion = OrientacionBarrica.Respaldo Then
            GetLeft = Height - Diametro * Base - 1
        Else
        End If
    End Function
    ''' <summary>
    ''' Each barrel holds Capacidad / NBar. Barrel i gets the first volume whose running total
    ''' reaches i barrels' worth. Barrels beyond the total get Nothing and show ColorVacio.
    ''' </summary>
    Private Function GetVolumen(ByVal i As Integer) As Volumen
        If Volumenes Is Nothing Then Return Nothing
        Dim nCapacidad As Double = Capacidad / NBar()
        Dim nSum As Double = 0
        For Each v As Volumen In Volumenes
            nSum += v.Cantidad
            If nSum >= nCapacidad * i Then Return v
        Next
    End Function
    Private Function NBar() As Integer
        Return NBar(Disposicion, Base, Altura, Cima)
    End Function
    ''' <summary>
    ''' Counts barrels for a layout. Cuña and Horizontal cap Altura at Base because each row is one
    ''' shorter than the row below.
    ''' </summary>
    Public Shared Function NBar(ByVal Disposicion As DiposicionBarrica, ByVal Base As Integer, ByVal Altura As Integer, Optional ByVal Cima As Integer = 0) As Integer

        Select Case Disposicion
            Case DiposicionBarrica.Vertical, DiposicionBarrica.Ladrillo
                Return Base * Altura
            ' Rows of Base, Base-1, and so on: Base 5, Altura 3 gives 15 - (1+2) = 12.
            Case DiposicionBarrica.Cuña
                If Altura > Base Then Altura = Base
                Dim t As Integer = Base * Altura
                For i As Integer = 1 To Altura - 1
                    t -= i
                Next
                Return t
            ' Lower rows hold Base - i barrels. The top row holds Cima, capped at half the row
            ' below, or half the row below when Cima is 0. Example: Base 5, Altura 3, Cima 0 gives
            ' 5 + 4 + 4\2 = 11. With Altura 1 no lower row sets dif, so the count is 0.
            Case DiposicionBarrica.Horizontal
                If Altura > Base Then Altura = Base
                Dim c As Integer = 0
                Dim dif As Integer
                For i As Integer = 0 To Altura - 1
                    Dim nRow As Integer = Base - i
                    If i = Altura - 1 Then
                        If Cima Then
                            If Cima > dif \ 2 Then Cima = dif \ 2
                            c += Cima
                        Else
                            c += dif \ 2
                        End If
                    Else
                        c += nRow
                        dif = nRow
                    End If
                Next
                Return c
            ' Odd rows are one barrel shorter: Base 5, Altura 3 gives 5 + 4 + 5 = 14.
            Case DiposicionBarrica.Panal
                Return Base * Altura - Altura \ 2
        End Select

    End Function
    ''' <summary>
    ''' Bars is filled row by row from the bottom, left to right. Any Llenado other than PorVolumen
    ''' keeps that order when volumes are assigned.
    ''' </summary>
    Private Sub InitBars()
        ReDim Bars(NBar() - 1)
        Select Case Disposicion
            Case DiposicionBarrica.Vertical
                Dim k As Integer = 0
                For i As Integer = 0 To Altura - 1
                    For j As Integer = 0 To Base - 1
                        Bars(k) = New Barrica(j, i, 0)
                        k += 1
                    Next
                Next
            ' dlt = i shifts each row by half a diameter per level, so barrels sit in the gaps of
            ' the row below.
            Case DiposicionBarrica.Cuña
                Dim k As Integer = 0
                For i As Integer = 0 To Altura - 1
                    For j As Integer = 0 To Base - 1 - i
                        Bars(k) = New Barrica(j, i, i)
                        k += 1
                    Next
                Next
            Case DiposicionBarrica.Horizontal
                Dim k As Integer = 0
                For i As Integer = 0 To Altura - 1
                    For j As Integer = 0 To Base - 1 - i
                        ' The guard stops at the NBar count, so the top row takes only as many
                        ' barrels as NBar allowed. Their columns are doubled, leaving a one-barrel
                        ' gap between them.
                        If k <= Bars.Length - 1 Then
                            Dim c As Integer = j
                            If i = Altura - 1 Then
                                c = j * 2
                            End If
                            Bars(k) = New Barrica(c, i, i)
                        End If
                        k += 1
                    Next
                Next
            Case DiposicionBarrica.Panal
                Dim k As Integer = 0
                For i As Integer = 0 To Altura - 1
                    ' Odd rows are shifted half a diameter and are one barrel shorter, which
                    ' matches NBar's Panal count.
                    Dim nOddPar As Integer = i Mod 2
                    For j As Integer = 0 To Base - 1 - nOddPar
                        Bars(k) = New Barrica(j, i, nOddPar)
                        k += 1
                    Next
                Next
            Case DiposicionBarrica.Ladrillo
                Dim k As Integer = 0
                For i As Integer = 0 To Altura - 1
                    ' Odd rows are shifted but keep full length, which is why Paintt widens the
                    ' base by half a diameter.
                    Dim nOddPar As Integer = i Mod 2
                    For j As Integer = 0 To Base - 1
                        Bars(k) = New Barrica(j, i, nOddPar)
                        k += 1
                    Next
                Next
        End Select
        If Llenado = LlenadoBarrica.PorVolumen Then
            Select Case Disposicion
                Case DiposicionBarrica.Ladrillo, DiposicionBarrica.Vertical
                    Array.Sort(Bars, New VHNormalComparer)
                Case DiposicionBarrica.Horizontal, DiposicionBarrica.Cuña
                    Array.Sort(Bars, New VHCuñaComparer)
                Case DiposicionBarrica.Panal
                    Array.Sort(Bars, New VHPanalComparer)
            End Select
        End If
        For i As Integer = 0 To Bars.Length - 1
            Bars(i).Volumen = GetVolumen(i + 1)
        Next

    End Sub
    ''' <summary>
    ''' Fills diagonal by diagonal (Col + Fila), lower rows first within each diagonal.
    ''' </summary>
    Private Class VHCuñaComparer
        Implements IComparer

        Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Dim Bar1 As Barrica = CType(x, Barrica)
            Dim Bar2 As Barrica = CType(y, Barrica)

            If Bar1.Col + Bar1.Fila = Bar2.Col + Bar2.Fila Then
                Return Bar1.Fila - Bar2.Fila
            Else
                Return Bar1.Col + Bar1.Fila - (Bar2.Col + Bar2.Fila)
            End If
        End Function

    End Class

    ''' <summary>
    ''' Fills column by column: within a column, unshifted barrels come before shifted ones, then
    ''' bottom to top.
    ''' </summary>
    Private Class VHPanalComparer
        Implements IComparer

        Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Dim Bar1 As Barrica = CType(x, Barrica)
            Dim Bar2 As Barrica = CType(y, Barrica)

            If Bar1.Col = Bar2.Col Then
                If Bar1.dlt = Bar2.dlt Then
                    Return Bar1.Fila - Bar2.Fila
                Else
                    Return Bar1.dlt - Bar2.dlt
                End If
            Else
                Return Bar1.Col - Bar2.Col
            End If
        End Function

    End Class

    ''' <summary>
    ''' Groups columns in pairs (Col \ 2). Each pair fills bottom to top, left then right within a
    ''' row, before the next pair starts.
    ''' </summary>
    Private Class VHNormalComparer
        Implements IComparer

        Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Dim Bar1 As Barrica = CType(x, Barrica)
            Dim Bar2 As Barrica = CType(y, Barrica)

            Select Case True
                Case Bar1.Col \ 2 = Bar2.Col \ 2
                    If Bar1.Fila = Bar2.Fila Then
                        Return Bar1.Col - Bar2.Col
                    Else
                        Return Bar1.Fila - Bar2.Fila
                    End If
                Case Else
                    Return (Bar1.Col \ 2) - (Bar2.Col \ 2)
            End Select
        End Function

    End Class

    ''' <summary>
    ''' Col and Fila are grid positions in diameters. dlt is an extra rightward offset in half
    ''' diameters.
    ''' </summary>
    Private Class Barrica

        Sub New(ByVal Col As Integer, ByVal Fila As Integer, ByVal dlt As Integer)

            Me.Col = Col
            Me.Fila = Fila
            Me.dlt = dlt

        End Sub

        Public Col As Integer, Fila As Integer, dlt As Integer
        Public Volumen As Volumen
        Public Selected As Boolean

        ReadOnly Property Color() As Color
            Get
                If Volumen Is Nothing Then
                    Return CtrlPilaBarricasDet.ColorVacio
                Else
                    Return Volumen.Color
                End If
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Selection follows the current cursor position, converted to client coordinates.
    ''' </summary>
    Protected Overrides Sub OnClick(ByVal e As System.EventArgs)
        SetSelected(PointToClient(Cursor.Position))
        Invalidate()
        MyBase.OnClick(e)
    End Sub
    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        SetSelected(PointToClient(Cursor.Position))
        Invalidate()
        MyBase.OnMouseMove(e)
    End Sub
    Protected Overrides Sub OnMouseLeave(ByVal e As System.EventArgs)

        ' Point.Empty deselects unless a barrel's rectangle covers the origin.
        SetSelected(Point.Empty)
        Invalidate()

        MyBase.OnMouseLeave(e)
    End Sub
    ''' <summary>
    ''' Only Locked controls track selection. Every barrel holding the volume under p is marked, and
    ''' barrels without a volume are left as they are.
    ''' </summary>
    Private Sub SetSelected(ByVal p As Point)

        If Locked Then
            Dim v As Volumen = GetVolumenFromPoint(p)
            For i As Integer = 0 To Bars.Length - 1
                If Not Bars(i).Volumen Is Nothing Then
                    Bars(i).Selected = (Not v Is Nothing AndAlso v.Equals(Bars(i).Volumen))
                End If
            Next
        End If

    End Sub
    Public Overrides Function GetVolumenFromPoint(ByVal p As Point) As Volumen

        Dim rFloor As Integer = Height - 1, rLeft As Integer = GetLeft(mDiametro)
        ' Inverse of the Respaldo paint transform: device (x, y) becomes drawing (y, Height - x).
        If Orientacion = OrientacionBarrica.Respaldo Then p = New Point(p.Y, Height - p.X)

        For i As Integer = 0 To Bars.Length - 1
            Dim r As Rectangle = GetBarrRect(Bars(i), mDiametro, rFloor, rLeft)
            ' Tests the bounding square, not the circle. The first barrel in Bars order wins, and
            ' no hit returns Nothing.
            If r.X <= p.X AndAlso r.X + r.Width >= p.X AndAlso r.Y <= p.Y AndAlso r.Y + r.Height >= p.Y Then
                Return Bars(i).Volumen
            End If
        Next

    End Function
    ''' <summary>
    ''' Shared, so changing it recolors empty barrels in every instance at their next paint.
    ''' </summary>
    Public Shared ColorVacio As Color = SystemColors.Window

End Class
