' Keeps the grape-variety detail grid tied to the supplier selected in the main grid. Each
' selection change requeries the detail grid by that supplier's IDProveedor. Focusing the detail
' grid sets that ID as the default for new variety rows.
Imports Cyrinex.Expertis.Application.ERP.Bodega
Namespace Global.Cyrinex.Lornezo.Application.ERP.Bodega
Public Class BdgProveedor

    Private Sub Grid_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.SelectionChanged
        ' The result of Engine.Length acts as a Boolean here, so an empty ID counts as no
        ' selection; And does not short-circuit, so GetValue still runs when Row is -1.
        If Not CType(Me.Grid, Janus.Windows.GridEX.GridEX).Row = -1 And Engine.Length(CType(Me.Grid, Janus.Windows.GridEX.GridEX).GetValue("IDProveedor")) Then
            Dim filtro As New Engine.Filter
            filtro.Add(New Engine.StringFilterItem("IDProveedor", Engine.FilterOperator.Equal, CType(Me.Grid, Janus.Windows.GridEX.GridEX).GetValue("IDProveedor")))
            Me.GridProveedorVariedades.ReQuery(filtro)
        Else
            ' With no usable supplier, the detail grid is emptied instead of showing stale
            ' varieties.
            Me.GridProveedorVariedades.ReQuery(New Engine.NoRowsFilterItem)
        End If
    End Sub

    Private Sub GridProveedorVariedades_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridProveedorVariedades.GotFocus
        ' Focus goes back to the supplier grid so no variety is entered without a parent.
        If CType(Me.Grid, Janus.Windows.GridEX.GridEX).Row = -1 Then
            Me.Grid.Focus()
            Engine.UI.LornezoApp.GenerateMessage("Antes de Insertar un nuevo registro en Variedades de Uva debe posicionarse sobre un registro Proveedor.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            GridProveedorVariedades.Columns("IDProveedor").DefaultValue = CType(Me.Grid, Janus.Windows.GridEX.GridEX).GetValue("IDProveedor")
        End If
    End Sub

End Class
End Namespace
