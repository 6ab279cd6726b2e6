' Paints a color legend on a Windows Forms control, driven entirely by its public fields. When
' Continuo is set, it writes eleven evenly spaced values from Minimo to Maximo down the left edge
' and fills the rest with a vertical gradient from ColorMinimo to ColorMaximo. Otherwise it draws
' one row per Lista row: the "Valor" text, then an outlined swatch filled from that row's "Color"
' value.
Option Compare Text

Public Class VarColors
    Inherits System.Windows.Forms.Control
    Public Continuo As Boolean
    Public Minimo, Maximo As Double
    Public ColorMinimo, ColorMaximo As System.Drawing.Color
    Public Lista As DataTable

    Public Sub New()
        MyBase.New()
        ' Label positions and the gradient depend on the control's size, so a resize must repaint
        ' the whole surface.
        Me.SetStyle(ControlStyles.ResizeRedraw, True)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
        Dim g As Graphics = e.Graphics
        Dim maxX As Integer
        Dim h As Integer
        If Continuo Then
            ' Nothing is drawn in continuous mode unless both end colors differ from Color.Empty.
            If Not ColorMinimo.Equals(System.Drawing.Color.Empty) And Not ColorMaximo.Equals(System.Drawing.Color.Empty) Then
                h = Me.Font.GetHeight(g)
                ' With Minimo 0 and Maximo 100, the labels are 0, 10, …, 100. Label i sits at
                ' (ClientHeight − fontHeight)/10·i, so with height 210 and font height 10 they are
                ' 20 pixels apart and the last ends at the bottom edge.
                For i As Integer = 0 To 10
                    Dim num As Double = Minimo + ((Maximo - Minimo) / 10) * i
                    Dim txt As String = num.ToString()
                    Dim dim2 As SizeF = g.MeasureString(txt, Me.Font)
                    If maxX < dim2.Width Then
                        maxX = CType(dim2.Width, Integer)
                    End If
                    g.DrawString(txt, Me.Font, Brushes.Black, 0, (Me.ClientSize.Height - h) / 10 * i)
                Next
                ' Leaves a 2-pixel gap between the widest label and the gradient.
                maxX += 2
                Dim rect As New Rectangle(maxX, 0, Me.Width - maxX, Me.Height)
                Using br As New System.Drawing.Drawing2D.LinearGradientBrush(rect, Me.ColorMinimo, Me.ColorMaximo, Drawing2D.LinearGradientMode.Vertical)
                    g.FillRectangle(br, rect)
                End Using
            End If
        Else
            If Me.Lista IsNot Nothing AndAlso Me.Lista.Rows.Count > 0 Then
                Dim [dim] As New SizeF
                For Each r As DataRow In Lista.Rows
                    Dim d As SizeF
                    d = g.MeasureString(r("Valor"), Me.Font)
                    If d.Width > [dim].Width Then [dim] = d
                Next
                ' Rows are stretched to share the control height, less one pixel so the bottom
                ' outline stays visible. Rows never get shorter than the widest label's text
                ' height.
                If [dim].Height < (Me.ClientSize.Height - 1) / Me.Lista.Rows.Count Then [dim].Height = (Me.ClientSize.Height - 1) / Me.Lista.Rows.Count
                ' The swatch starts after the widest label and is one pixel narrower than the
                ' remaining width, so the right outline stays visible.
                Dim rect As New Rectangle([dim].Width, 0, CInt(Me.ClientSize.Width - [dim].Width - 1), CInt([dim].Height))
                Dim ind As Integer
                For Each ro As DataRow In Lista.Rows
                    g.DrawString(ro("Valor"), Me.Font, Brushes.Black, 0, [dim].Height * ind)
                    rect.Y = CInt([dim].Height * ind)
                    If Not ro.IsNull("Color") Then
                        ' "Color" is read as a packed ARGB integer. Rows where it is null get only
                        ' the outline.
                        Using br As New SolidBrush(System.Drawing.Color.FromArgb(CInt(ro("Color"))))
                            g.FillRectangle(br, rect)
                        End Using
                    End If
                    g.DrawRectangle(Pens.Black, rect)
                    ind = ind + 1
                Next
            End If
        End If
    End Sub
End Class
