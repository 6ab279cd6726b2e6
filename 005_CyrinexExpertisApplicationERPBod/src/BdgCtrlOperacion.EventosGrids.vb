Option Compare Text

Partial Public Class BdgCtrlOperacion
    Inherits System.Windows.Forms.UserControl

#Region "Eventos (EVENTS.md)"

    ''' <summary>
    ''' A material's warehouse is searched among the warehouses of the line's article (ArticuloAlmacen), as
    ''' the destination's structure is searched among its article's.
    ''' </summary>
    Protected Overridable Sub GridsMaterial_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles _
        GrdOperacionMaterial.AdvSearchSetPredefinedFilter, GrdOperacionVinoMaterial.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "IDAlmacen"
                Dim g As Grid = CType(sender, Grid)
                If Length(g.GetValue("IDArticulo")) > 0 Then e.Filter.Add("IDArticulo", g.GetValue("IDArticulo"))
        End Select
    End Sub

    ''' <summary>
    ''' A material kept by lots shows the lots' icon (ImageList1's cubes_yellow) on its lot, the cell whose
    ''' click opens its breakdown into lots.
    ''' </summary>
    Protected Overridable Sub GridsMaterial_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles _
        GrdOperacionMaterial.FormattingRow, GrdOperacionVinoMaterial.FormattingRow
        If e.Row.RowType <> Janus.Windows.GridEX.RowType.Record Then Exit Sub
        e.Row.Cells("Lote").ImageIndex = If(CBool(Nz(e.Row.Cells("GestionStockPorLotes").Value, False)), 0, -1)
    End Sub

    ''' <summary>
    ''' A destination line's quantity changed: its materials marked to follow it (RecalcularMaterial) are
    ''' scaled by the new quantity over the old one, and its centres charged by quantity take the new one.
    ''' </summary>
    Protected Overridable Sub GrdOperacionDestino_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles GrdOperacionDestino.UpdatingCell
        Select Case e.Column.Key
            Case "Cantidad"
                Me.RecalcularQMaterial(Nz(e.InitialValue, 0), Nz(e.Value, 0), GrdOperacionDestino)
                Me.RecalcularQCentro(Nz(e.InitialValue, 0), Nz(e.Value, 0), GrdOperacionDestino)
        End Select
    End Sub

    ''' <summary>
    ''' A right click shows the destination line's actions that apply to it: changing its deposit, or its
    ''' article and lot, only on a line with its deposit and wine; opening its work order only on a line
    ''' that has one.
    ''' </summary>
    Protected Overridable Sub GrdOperacionDestino_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrdOperacionDestino.MouseUp
        If e.Button <> MouseButtons.Right OrElse GrdOperacionDestino.Row < 0 Then Exit Sub
        Dim cmds As Janus.Windows.UI.CommandBars.UICommandCollection = GrdOperacionDestino.UiCommandManager1.ContextMenus("LinesContextMenu").Commands
        Select Case ClaseOperacion
            Case Cyrinex.Expertis.Business.BusinessEnum.BdgClaseOperacion.MaterialAMaterial
                Dim IDVino As Object = GrdOperacionDestino.GetValue(FieldIDVino)
                Dim conVino As Boolean = Length(GrdOperacionDestino.GetValue(FieldIDDeposito)) > 0 AndAlso TypeOf IDVino Is Guid AndAlso Not IDVino.Equals(Guid.Empty)
                cmds(cnACC_GRD_MODIFICAR_DEPOSITO).IsVisible = conVino
                cmds(cnACC_GRD_MODIFICAR_ART_LOTE).IsVisible = conVino
        End Select
        cmds("Abrir Orden de Fabricación").IsVisible = Length(GrdOperacionDestino.GetValue("IDOrden")) > 0
    End Sub

    ''' <summary>A right click offers the seals' query only on a material that is a seal.</summary>
    Protected Overridable Sub GrdOperacionVinoMaterial_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrdOperacionVinoMaterial.MouseUp
        If e.Button <> MouseButtons.Right OrElse GrdOperacionVinoMaterial.Row < 0 Then Exit Sub
        GrdOperacionVinoMaterial.UiCommandManager1.ContextMenus("LinesContextMenu").Commands(cnACC_GRID_ABRIR_CONSULTA_PRECINTAS).IsVisible = CBool(Nz(GrdOperacionVinoMaterial.GetValue("Precinta"), False))
    End Sub

#End Region

End Class
