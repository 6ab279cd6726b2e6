''' <summary>
''' Draws a traceability tree of Nodo (005 BdgTrazabillidadVino, BdgTrazabilidadVinoAlbaranLote): each node a
''' 120 x 70 box at 30 + 160 per level across and 30 + 110 per row (LevelIndex) down, in its colour with its
''' text, joined to the visible nodes under it; a hidden node is not drawn, its visible children hang from the
''' visible node above it. The graphics come scaled by the zoom already.
''' </summary>
Friend Module TrazabilidadPaint

    Friend Sub PaintNode(ByVal nd As Nodo, ByVal pintados As Hashtable, ByVal g As Graphics, ByVal factor As Single)
        If pintados.ContainsKey(nd) Then Exit Sub
        pintados.Add(nd, nd)
        nd.Rect = New Rectangle(30 + 160 * nd.Nivel, 30 + 110 * Math.Max(nd.LevelIndex, 0), 120, 70)
        For Each hijo As Nodo In nd.Nodos
            PaintNode(hijo, pintados, g, factor)
        Next
        If Not nd.Visible Then Exit Sub
        For Each hijo As Nodo In nd.FindVisibleChilds
            g.DrawLine(Pens.DimGray, nd.Rect.Right, nd.Rect.Top + 35, hijo.Rect.Left, hijo.Rect.Top + 35)
        Next
        Using b As New SolidBrush(nd.Color), f As New Font("Verdana", 6.5!)
            g.FillRectangle(b, nd.Rect)
            g.DrawRectangle(Pens.Black, nd.Rect)
            g.DrawString(nd.Text, f, Brushes.Black, New RectangleF(nd.Rect.X + 2, nd.Rect.Y + 2, nd.Rect.Width - 4, nd.Rect.Height - 4))
        End Using
    End Sub

    ''' <summary>The tooltip of a node: its text, its share of the traced wine (where it is summed) and the operations that made it.</summary>
    Friend Function TextoNodo(ByVal nd As Nodo) As String
        Dim s As String = nd.Text
        If nd.Quantity > 0 Then s &= vbCrLf & "% : " & Format(nd.Quantity, "0.##")
        If nd.Tags.Length > 0 Then s &= vbCrLf & "Operaciones : " & String.Join(", ", nd.Tags)
        Return s
    End Function

    ''' <summary>The panel's tooltip shows the node under the mouse (nothing where no node is shown).</summary>
    Friend Sub MostrarTextoNodo(ByVal nd As Nodo, ByVal tip As System.Windows.Forms.ToolTip, ByVal panel As System.Windows.Forms.Control)
        Dim texto As String = String.Empty
        If Not nd Is Nothing AndAlso nd.Visible Then texto = TextoNodo(nd)
        If tip.GetToolTip(panel) <> texto Then tip.SetToolTip(panel, texto)
    End Sub

End Module
