Partial Class BdgTrazabilidadVinoAlbaranLote

    ''' <summary>The node under the mouse shows its data in the tooltip.</summary>
    Private Sub pnlPaint_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        MostrarTextoNodo(GetNodoFromPoint(e.X, e.Y), Me.NodeTooltip, pnlPaint)
    End Sub

End Class
