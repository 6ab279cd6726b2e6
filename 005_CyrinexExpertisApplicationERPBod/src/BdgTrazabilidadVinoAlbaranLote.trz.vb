Partial Class BdgTrazabilidadVinoAlbaranLote

    ''' <summary>The node under the mouse shows its data in the tooltip.</summary>
    Private Sub pnlPaint_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim nd As Nodo = GetNodoFromPoint(e.X, e.Y)
        Dim texto As String = String.Empty
        If Not nd Is Nothing AndAlso nd.Visible Then texto = TextoNodo(nd)
        If Me.NodeTooltip.GetToolTip(pnlPaint) <> texto Then Me.NodeTooltip.SetToolTip(pnlPaint, texto)
    End Sub

End Class
