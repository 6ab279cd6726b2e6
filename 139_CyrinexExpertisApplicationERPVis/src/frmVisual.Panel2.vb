Partial Class frmVisual

    ''' <summary>
    ''' A right click on the plan selects the shape under the pointer and opens the shape menu
    ''' there (ShowShapeMenu shows nothing where no shape is hit).
    ''' </summary>
    Private Sub Panel2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel2.MouseDown
        If e.Button = MouseButtons.Right Then
            Me.SelectedShape = GetShapeFromViewerPoint(e.X, e.Y)
            ShowShapeMenu(e.X, e.Y)
        End If
    End Sub

End Class
