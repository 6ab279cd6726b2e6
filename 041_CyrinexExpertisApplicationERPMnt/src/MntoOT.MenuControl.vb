Option Compare Text

' The work order's actual (control) grids: their right-click menu offers to open the sales invoice
' of the line only when the line has been invoiced (IDFacturaVenta), and on the materials the
' purchase invoice only when the line came from one (IDFacturaCompra).
Partial Public Class MntoOT

    Private Shared Sub MostrarAccion(ByVal grid As Engine.UI.Grid, ByVal accion As String, ByVal campo As String)
        ' The grid's actions are the commands of its lines' context menu.
        Dim comando As Janus.Windows.UI.CommandBars.UICommand = grid.UiCommandManager1.ContextMenus("LinesContextMenu").Commands(accion)
        If grid.RowCount = 0 OrElse comando Is Nothing Then Exit Sub
        If Length(grid.GetValue(campo)) > 0 Then
            comando.Visible = Janus.Windows.UI.InheritableBoolean.True
        Else
            comando.Visible = Janus.Windows.UI.InheritableBoolean.False
        End If
    End Sub

    Private Sub GridCtrl_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridManoObraCtrl.MouseUp, GridMaterialesCtrl.MouseUp, GridContratasCtrl.MouseUp, GridGastosCtrl.MouseUp
        If e.Button <> MouseButtons.Right Then Exit Sub
        Dim grid As Engine.UI.Grid = DirectCast(sender, Engine.UI.Grid)
        MostrarAccion(grid, "Abrir Factura Venta", "IDFacturaVenta")
        If grid Is GridMaterialesCtrl Then MostrarAccion(grid, cnABRIRFACTURACompra, "IDFacturaCompra")
    End Sub

End Class
