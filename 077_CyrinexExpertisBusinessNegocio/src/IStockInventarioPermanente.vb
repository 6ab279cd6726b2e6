''' <summary>
''' What the stock processes ask of the accounting of permanent inventory (073,
''' InvPermanenteStock) without referencing it: whether a date may still be posted, and the
''' posting (or its undoing) of the delivery notes, movements, consumptions, production entries
''' and order controls they write.
''' </summary>
Public Interface IStockInventarioPermanente
    Sub ValidarPeriodoCerrado(ByVal Fecha As Date, ByVal services As ServiceProvider)
    Function SincronizarContaAlbaranCompra(ByVal IDLineaAlbaran As Integer, ByVal Contabilizado As enumContabilizado, ByVal services As ServiceProvider) As Integer
    Function SincronizarContaAlbaranVenta(ByVal IDLineaAlbaran As Integer, ByVal Contabilizado As enumContabilizado, ByVal services As ServiceProvider) As Integer
    Sub SincronizarDescontaAlbaranVenta(ByVal dtApuntesDescontabilizar As DataTable, ByVal services As ServiceProvider)
    Sub SincronizarContaMovimientos(ByVal UpdateData() As StockUpdateData, ByVal services As ServiceProvider)
    Sub SincronizarContaSalidaMP(ByVal UpdateData() As StockUpdateData, ByVal services As ServiceProvider)
    Sub SincronizarContaEntradaPT(ByVal UpdateData() As StockUpdateData, ByVal services As ServiceProvider)
    Sub SincronizarContaOFControl(ByVal data As Hashtable, ByVal services As ServiceProvider)
End Interface
