Partial Public Class ProcesoStocks

    ''' <summary>
    ''' The filter of the transfers whose entry price is to be recalculated: an article, its type
    ''' and family, the warehouses the goods left (IDAlmacenSalida) and reached (IDAlmacenEntrada)
    ''' and the first date (FechaDocumento, from). An empty field filters nothing.
    ''' </summary>
    <Serializable()> Public Class DataRecuperarMovimientosTransferencia
        Public IDArticulo As String
        Public FechaDocumento As Date
        Public IDTipo As String
        Public IDFamilia As String
        Public IDAlmacenEntrada As String
        Public IDAlmacenSalida As String
    End Class

    ''' <summary>
    ''' The transfers between warehouses whose entry movement (tmEntTransferencia) does not carry the
    ''' price of its exit movement (tmSalTransferencia, same movement number), from the view
    ''' vCIRecalcularTransferencia: one row per entry line (IDLineaMovimientoEntrada) with the exit's
    ''' price (PrecioSalidaA), oldest first.
    ''' </summary>
    <Task()> Public Shared Function RecuperarMovimientosTransferencia(ByVal data As DataRecuperarMovimientosTransferencia, ByVal services As ServiceProvider) As DataTable
        Dim f As New Filter
        If Length(data.IDArticulo) > 0 Then f.Add(New StringFilterItem("IDArticulo", data.IDArticulo))
        If data.FechaDocumento <> Date.MinValue Then f.Add(New DateFilterItem("FechaDocumento", FilterOperator.GreaterThanOrEqual, data.FechaDocumento))
        If Length(data.IDTipo) > 0 Then f.Add(New StringFilterItem("IDTipo", data.IDTipo))
        If Length(data.IDFamilia) > 0 Then f.Add(New StringFilterItem("IDFamilia", data.IDFamilia))
        If Length(data.IDAlmacenEntrada) > 0 Then f.Add(New StringFilterItem("IDAlmacenEntrada", data.IDAlmacenEntrada))
        If Length(data.IDAlmacenSalida) > 0 Then f.Add(New StringFilterItem("IDAlmacenSalida", data.IDAlmacenSalida))
        Return AdminData.GetData("vCIRecalcularTransferencia", f, "*", "FechaDocumento, IDLineaMovimientoEntrada")
    End Function

    ''' <summary>The entry line of a transfer and the prices (A and B) it is to take from its exit.</summary>
    <Serializable()> Public Class DataRecalcularTransferencia
        Public IDLineaMovimientoEntrada As Integer
        Public PrecioSalidaA As Double
        Public PrecioSalidaB As Double
    End Class

    ''' <summary>
    ''' Gives the entry movement of a transfer the prices of its exit (PrecioA, PrecioB in the stock
    ''' history), so the goods enter the destination warehouse at the value they left the origin.
    ''' </summary>
    <Task()> Public Shared Sub RecalcularTransferencia(ByVal data As DataRecalcularTransferencia, ByVal services As ServiceProvider)
        Dim dtMov As DataTable = New HistoricoMovimiento().SelOnPrimaryKey(data.IDLineaMovimientoEntrada)
        If dtMov Is Nothing OrElse dtMov.Rows.Count = 0 Then Exit Sub
        dtMov.Rows(0)("PrecioA") = data.PrecioSalidaA
        dtMov.Rows(0)("PrecioB") = data.PrecioSalidaB
        BusinessHelper.UpdateTable(dtMov)
    End Sub

End Class
