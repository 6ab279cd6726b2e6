' Order point and minimum lot of items per warehouse (004 Articulos: CIActPuntoPedido,
' CIActLoteMinimo). The screens tick lines of their view, whose key ID is the item and the warehouse
' (vFrmCIActualizarPuntoPedido, vFrmCIActualizarLoteMnimo), and save the ticks on the server.
Partial Public Class ArticuloAlmacen

    ''' <summary>
    ''' New order point of each ticked item and warehouse: the value typed on the line (PorLinea; a
    ''' line left empty is skipped) or PuntoPedido for every line (Unico).
    ''' </summary>
    <Task()> Public Shared Sub ActualizacionDePuntoPedido(ByVal data As DataArtAlmAct, ByVal services As ServiceProvider)
        ActualizarCampo(data.IDProcess, "vFrmCIActualizarPuntoPedido", "PuntoPedido", data.OperacionPP = enumPuntoPedido.Unico, data.PuntoPedido, services)
    End Sub

    ''' <summary>New minimum lot of each ticked item and warehouse, as ActualizacionDePuntoPedido does for the order point.</summary>
    <Task()> Public Shared Sub ActualizacionDeLoteMinimo(ByVal data As DataArtAlmAct, ByVal services As ServiceProvider)
        ActualizarCampo(data.IDProcess, "vFrmCIActualizarLoteMnimo", "LoteMinimo", data.OperacionLote = enumLoteMinimo.Unico, data.LoteMinimo, services)
    End Sub

    Private Shared Sub ActualizarCampo(ByVal idProcess As String, ByVal vista As String, ByVal campo As String, ByVal unico As Boolean, ByVal valor As Double, ByVal services As ServiceProvider)
        Dim marcas As DataTable = ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf Articulo.LineasMarcadas, idProcess, services)
        Dim aa As New ArticuloAlmacen
        For Each marca As DataRow In marcas.Rows
            Dim v As DataTable = AdminData.GetData(vista, New FilterItem("ID", FilterOperator.Equal, marca("IdEnlace")))
            If v.Rows.Count = 0 Then Continue For
            Dim dt As DataTable = aa.SelOnPrimaryKey(v.Rows(0)("IDArticulo"), v.Rows(0)("IDAlmacen"))
            If dt.Rows.Count = 0 Then Continue For
            If unico Then
                dt.Rows(0)(campo) = valor
            Else
                If marca.IsNull("CantidadMarca1") Then Continue For
                dt.Rows(0)(campo) = marca("CantidadMarca1")
            End If
            aa.Update(dt)
        Next
    End Sub

End Class
