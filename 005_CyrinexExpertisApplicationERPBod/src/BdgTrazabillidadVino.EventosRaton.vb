Partial Class BdgTrazabillidadVino

    ''' <summary>A right click on a wine shows the operations that made it (the menu's Operaciones).</summary>
    Private Sub pnlPaint_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        mMouseDownPoint = e.Location
        If e.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub
        Dim nd As Nodo = GetNodoFromPoint(e.X, e.Y)
        If nd Is Nothing OrElse Not nd.Visible Then Exit Sub
        Me.OperacionesMnu.MenuItems.Clear()
        For Each op As String In nd.Tags
            Me.OperacionesMnu.MenuItems.Add(op)
        Next
        Me.OperacionesMnu.Enabled = nd.Tags.Length > 0
        Me.VinoCtxMnu.Show(pnlPaint, e.Location)
    End Sub

    ''' <summary>The wine under the mouse shows its data in the tooltip.</summary>
    Private Sub pnlPaint_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        MostrarTextoNodo(GetNodoFromPoint(e.X, e.Y), Me.NodeTooltip, pnlPaint)
    End Sub

End Class
