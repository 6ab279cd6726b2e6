' Draws a storage stack as one row or column of Base barrel shapes, each filled with the color of
' the Volumen in that slot, beside its Text caption. GetVolumen decides what each slot holds by
' walking Volumenes and adding up Cantidad against equal shares of Capacidad. Painting and hit
' testing both use GetRect, so a slot's drawn area and its clickable area are the same. Changing
' Base, Orientacion or Text, or resizing, runs SetSize, which rebuilds Size from the caption width
' and slot count and repaints. When Locked, hovering opens a CtrlPilaBarricasDet detail view in
' the parent, and leaving removes it.
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class CtrlPilaBarricas
    Inherits CtrlDepositoBase

    Private mBase As Integer
    Private mOrientacion As OrientacionBarrica
    Public Altura As Integer, Cima As Integer
    Public Disposicion As DiposicionBarrica = DiposicionBarrica.Vertical
    Public Llenado As LlenadoBarrica = LlenadoBarrica.PorFilas
    ''' <summary>
    ''' Slot sizes in pixels: bw is the slot thickness along the stacking direction and bh the slot
    ''' length across it. sep is the gap added between caption and barrels when Text is not empty.
    ''' </summary>
    Dim bw As Integer = 20, bh As Integer = 36, sep As Integer = 4
    ''' <summary>
    ''' Width of the curved end caps drawn at each end of a slot.
    ''' </summary>
    Dim barrelMargin As Integer = 6

    Private oBarDet As CtrlPilaBarricasDet

    ''' <summary>
    ''' Hit-tests along one axis only: each slot's X range when Orientacion is 0, otherwise its Y
    ''' range. Slots are numbered from 1 for GetVolumen. If no slot contains the point, the function
    ''' falls through and returns Nothing.
    ''' </summary>
    Public Overrides Function GetVolumenFromPoint(ByVal p As Point) As Volumen

        Dim i As Integer = 0

        While i <= Base - 1
            Dim r As Rectangle = GetRect(i)
            If Orientacion = 0 Then
                If r.X <= p.X AndAlso r.X + r.Width >= p.X Then Return GetVolumen(i + 1)
            Else
                If r.Y <= p.Y AndAlso r.Y + r.Height >= p.Y Then Return GetVolumen(i + 1)
            End If
            i += 1
        End While

    End Function
    Protected Overrides Sub PaintControlModel(ByVal e As PaintEventArgs)
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        Dim i As Integer = 0
        While i <= Base - 1
            Dim r As Rectangle = GetRect(i)
            Dim path As New Drawing2D.GraphicsPath
            If Orientacion = 0 Then
                ' Two half-ellipse arcs, one at each end of the slot, are joined by CloseFigure
                ' into a rounded barrel outline. The Else branch does the same turned for stacked
                ' slots.
                path.AddArc(r.Left, r.Top, barrelMargin, r.Height, 90, 180)
                path.AddArc(r.Left + bw - barrelMargin, r.Top, barrelMargin, r.Height, 270, 180)
                path.CloseFigure()
            Else
                path.AddArc(r.Left, r.Top, r.Width, barrelMargin, 180, 180)
                path.AddArc(r.Left, r.Top + bw - barrelMargin, r.Width, barrelMargin, 0, 180)
                path.CloseFigure()
            End If
            e.Graphics.DrawPath(Pens.Gray, path)
            ' Slots with no volume keep only the gray outline.
            Dim vol As Volumen = GetVolumen(i + 1)
            If Not vol Is Nothing Then
                Using barrelRegion As New Region(path), barrelBrush As New SolidBrush(vol.Color)
                    e.Graphics.FillRegion(barrelBrush, barrelRegion)
                End Using
            End If
            path.Dispose()
            i += 1
        End While
        ' Frente puts the caption to the left of the right-aligned barrels, centered vertically.
        ' Otherwise the caption is centered below them.
        If Orientacion = OrientacionBarrica.Frente Then
            Dim nH As Integer = CInt(Font.GetHeight)
            e.Graphics.DrawString(Text, Font, Brushes.Black, 0, (Height - nH) / 2)
        Else
            Dim sz As SizeF = e.Graphics.MeasureString(Text, Font)
            e.Graphics.DrawString(Text, Font, Brushes.Black, (Width - sz.Width) / 2, Height - sz.Height)
        End If
        MyBase.PaintControlModel(e)
    End Sub

    ''' <summary>
    ''' Frente packs slots against the right edge, bw plus a 1-pixel gap apart. Otherwise slots
    ''' stack down from the top, centered horizontally. Example: Width 100, Base 3 puts slot 0 at x
    ''' = 100 - 3*21 = 37.
    ''' </summary>
    Private Function GetRect(ByVal i As Integer) As Rectangle

        If Orientacion = OrientacionBarrica.Frente Then
            GetRect = New Rectangle(Width - (Base - i) * (bw + 1), 0, bw, Height - 1)
        Else
            GetRect = New Rectangle((Width - bh) / 2, (bw + 1) * i, bh, bw)
        End If

    End Function

    ''' <summary>
    ''' Resizing runs SetSize again, so the size always returns to the value derived from Text, Font
    ''' and Base.
    ''' </summary>
    Protected Overrides Sub OnSizeChanged(ByVal e As System.EventArgs)

        MyBase.OnSizeChanged(e)
        SetSize()

    End Sub
    Public Property Base() As Integer
        Get
            Return mBase
        End Get
        Set(ByVal Value As Integer)

            mBase = Value

            SetSize()
        End Set
    End Property
    Public Property Orientacion() As OrientacionBarrica
        Get
            Return mOrientacion
        End Get
        Set(ByVal Value As OrientacionBarrica)

            mOrientacion = Value

            SetSize()
        End Set
    End Property
    Public Overrides Property Text() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal Value As String)
            MyBase.Text = Value

            SetSize()
        End Set
    End Property
    ''' <summary>
    ''' Orientacion 0 gives width = caption width + 21 px per slot (+ sep with a caption) and a
    ''' fixed height of bh. Otherwise the width is the larger of the caption width and bh+1, and the
    ''' height is 21 px per slot plus one font line (+ sep). Example: Base 3 with a 40 px caption
    ''' gives 40 + 63 + 4 = 107 by 36.
    ''' </summary>
    Private Sub SetSize()
        If Orientacion = 0 Then
            Dim sz As SizeF
            Using g As Graphics = CreateGraphics()
                sz = g.MeasureString(Text, Font)
            End Using
            Dim w As Integer = CInt(sz.Width + (bw + 1) * Base)
            If Len(Text) > 0 Then
                w += sep
            End If
            Size = New Size(w, bh)
        Else
            Dim sz As SizeF
            Using g As Graphics = CreateGraphics()
                sz = g.MeasureString(Text, Font)
            End Using
            Dim w As Integer = CInt(sz.Width)
            If w < bh + 1 Then w = bh + 1
            Dim h As Double = (bw + 1) * Base + Font.GetHeight
            If Len(Text) > 0 Then
                h += sep
            End If
            Size = New Size(w, CInt(h))
        End If

        Refresh()
    End Sub

    ''' <summary>
    ''' Each slot holds Capacidad / Base. Slot i gets the first volume whose running total reaches i
    ''' slots' worth. Example: Capacidad 300, Base 3, volumes 150 and 100. Slot 1 needs 100 and gets
    ''' the first, slot 2 needs 200 and gets the second (total 250), and slot 3 needs 300 and gets
    ''' Nothing.
    ''' </summary>
    Private Function GetVolumen(ByVal i As Integer) As Volumen
        If Volumenes Is Nothing Then Return Nothing
        Dim nCapacidad As Double = Capacidad / Base
        Dim nSum As Double = 0
        For Each v As Volumen In Volumenes
            nSum += v.Cantidad
            If nSum >= nCapacidad * i Then Return v
        Next
    End Function
    Protected Overrides Sub OnMouseEnter(ByVal e As System.EventArgs)

        MyBase.OnMouseEnter(e)

        ' The detail view is built only when Locked and only if none is open. It gets this stack's
        ' layout settings and the same Volumenes.
        If oBarDet Is Nothing AndAlso Locked Then
            oBarDet = New CtrlPilaBarricasDet
            oBarDet.Name = Name
            oBarDet.Capacidad = Capacidad
            oBarDet.Altura = Altura
            oBarDet.Base = Base
            oBarDet.Cima = Cima
            oBarDet.Disposicion = Disposicion
            oBarDet.Llenado = Llenado
            oBarDet.Volumenes = Volumenes
            oBarDet.Locked = True

            ' Spans the parent's width, less the vertical scroll bar when a PaintPanel shows one,
            ' at a 4:1 aspect ratio.
            oBarDet.Width = Parent.Width
            If TypeOf Parent Is PaintPanel Then
                If CType(Parent, PaintPanel).VScroll Then oBarDet.Width -= SystemInformation.VerticalScrollBarWidth
            End If
            oBarDet.Height = CInt(oBarDet.Width / 4)

            ' With more room above this control than below it, the view goes at the top of the
            ' parent. Otherwise it docks to the bottom edge, above any horizontal scroll bar.
            If Top > Parent.Height - Top - Height Then
                oBarDet.Top = 0
            Else
                oBarDet.Top = Parent.Height - oBarDet.Height
                If TypeOf Parent Is PaintPanel Then
                    If CType(Parent, PaintPanel).HScroll Then oBarDet.Top -= SystemInformation.HorizontalScrollBarHeight
                End If
            End If

            Parent.Controls.Add(oBarDet)
            oBarDet.BringToFront()
        End If

    End Sub
    Protected Overrides Sub OnMouseLeave(ByVal e As System.EventArgs)
        MyBase.OnMouseLeave(e)

        ' Removing and disposing the view lets the next hover create a fresh one.
        If Not oBarDet Is Nothing Then
            oBarDet.Parent.Controls.Remove(oBarDet)
            oBarDet.Dispose()
            oBarDet = Nothing
        End If

    End Sub
End Class
