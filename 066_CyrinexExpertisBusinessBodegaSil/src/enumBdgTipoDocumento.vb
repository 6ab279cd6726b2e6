''' <summary>
''' Kind of document a SILICIE entry comes from (tbBdgSilicieAsiento.TipoDocumento): the ledger screen
''' opens it by its key (IDDocumentoGuid for an e-DA, IDDocumentoInt for delivery notes and stock
''' movements, NDocumento for wine and grape entries and operations).
''' </summary>
Public Enum enumBdgTipoDocumento
    bdgtpdoNinguno = 0
    bdgtpdoDuaAfectado = 1
    bdgtpdoAlbaranVenta = 2
    bdgtpdoAlbaranCompra = 3
    bdgtpdoEntradaVino = 4
    bdgtpdoEntradaUva = 5
    bdgtpdoOperacionTransf = 6
    bdgtpdoMovimiento = 7
    ' The names 009's declaration screens use.
    Ninguno = 0
    DAA = 1
    Albaran = 2
    AlbaranCompra = 3
    EntradaVino = 4
    EntradaUva = 5
    Operacion = 6
    CargaDescarga = 7
End Enum
