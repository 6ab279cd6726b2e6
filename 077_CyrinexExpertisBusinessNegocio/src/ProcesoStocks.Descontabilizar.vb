Partial Public Class ProcesoStocks

    ''' <summary>
    ''' The journal lines (entries) that posted the stock movement lines given (IDLineaMovimiento),
    ''' which undoing their posting removes: the line of the journal whose document is the movement
    ''' line and whose entry type is one of stock (17 to 25, adjustments, returns, consumptions,
    ''' entries and exits of goods and of production), with its fiscal year's state (MesCierre, the
    ''' closed month the entry falls in; EjercicioCerrado) so the caller may refuse a closed period.
    ''' Ordered by fiscal year, entry and movement line, so that the lines of one entry and movement
    ''' come together (ContabilizacionMovtoStocks.Descontabilizar handles each such group once).
    ''' </summary>
    <Task()> Public Shared Function GetLineasDescontabilizar(ByVal IDLineasMovimiento As Object(), ByVal services As ServiceProvider) As DataTable
        Dim f As New Filter
        f.Add(New InListFilterItem("IDLineaMovimiento", IDLineasMovimiento, FilterType.Numeric))
        Return New BE.DataEngine().Filter("vNegDescontabilizarMovimientos", f, "*", "IDEjercicio, NAsiento, IDLineaMovimiento")
    End Function

End Class
