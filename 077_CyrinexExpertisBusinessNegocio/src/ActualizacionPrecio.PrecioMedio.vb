Partial Public Class ActualizacionPrecio

    ''' <summary>
    ''' Records a new average price of some articles in their warehouses at a date: each gets a stock
    ''' movement of the kind tmActualizacionPrecioMedio (no quantity) on that date with the price in
    ''' currency A and its value in B (A's rate to B at the date, rounded to B's price decimals), from
    ''' which the valuation at later dates starts. A pair whose article is not in the warehouse is an
    ''' error of the log; the others are its created elements (their movement lines).
    ''' </summary>
    <Task()> Public Shared Function ActualizarPrecioMedio(ByVal data As DataActualizarPrecio, ByVal services As ServiceProvider) As LogProcess
        Dim log As New LogProcess
        If data Is Nothing OrElse data.listaArtAlmParecio Is Nothing Then Return log
        Dim monedaA As MonedaInfo = ProcessServer.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, data.fecha, services)
        Dim monedaB As MonedaInfo = ProcessServer.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaB, data.fecha, services)
        For Each linea As DataArticuloAlmacenPrecio In data.listaArtAlmParecio
            Dim dtAA As DataTable = New ArticuloAlmacen().SelOnPrimaryKey(linea.IDArticulo, linea.IDAlmacen)
            If dtAA Is Nothing OrElse dtAA.Rows.Count = 0 Then
                log.AddError(linea.IDArticulo & " - " & linea.IDAlmacen, String.Format("El artículo {0} no está en el almacén {1}.", linea.IDArticulo, linea.IDAlmacen))
                Continue For
            End If
            Dim dtMov As DataTable = New HistoricoMovimiento().AddNew
            Dim drMov As DataRow = dtMov.NewRow
            drMov("IDLineaMovimiento") = AdminData.GetAutoNumeric
            drMov("IDMovimiento") = AdminData.GetAutoNumeric
            drMov("IDArticulo") = linea.IDArticulo
            drMov("IDAlmacen") = linea.IDAlmacen
            drMov("FechaDocumento") = data.fecha
            drMov("IDTipoMovimiento") = CInt(enumTipoMovimiento.tmActualizacionPrecioMedio)
            drMov("Cantidad") = 0
            drMov("PrecioA") = linea.Precio
            drMov("PrecioB") = IIf(monedaA Is Nothing OrElse monedaB Is Nothing, 0, xRound(linea.Precio * monedaA.CambioB, monedaB.NDecimalesPrecio))
            dtMov.Rows.Add(drMov)
            BusinessHelper.UpdateTable(dtMov)
            log.AddCreatedElement(drMov("IDLineaMovimiento"), linea.IDArticulo & " - " & linea.IDAlmacen)
        Next
        Return log
    End Function

End Class
