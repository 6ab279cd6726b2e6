''' <summary>
''' The movement of wine an operation type makes (tbBdgTipoOperacion.TipoMovimiento), by which the
''' operation screen opens its origin and destination grids: none (SinMovimiento: the destination's
''' wine stays where it is), only a destination (SinOrigen) or only an origin (SinDestino), both
''' (Ambos), a move of wine, an article change, the birth of a wine, a purchase, sundries, a receipt
''' of production, a transfer and a warehouse order.
''' </summary>
Public Enum TipoMovimiento
    SinMovimiento = 0
    SinOrigen = 1
    SinDestino = 2
    Ambos = 3
    DesplazamientoVino = 4
    CambioArticulo = 5
    Nacimiento = 6
    Compra = 7
    Varios = 8
    RecepcionProd = 9
    Traslado = 10
    OrdenAlmacen = 11
    ' The operation control's (005 BdgCtrlOperacion) names: an unload (Descarga) and a consumption
    ' (Consumo) take wine out with no destination; a production (Produccion) is a receipt of
    ' production; an exit (Salida), whose destination wine is picked from those held, and a trace
    ' movement (Traza, Trazabilidad), whose origin and destination need not match, are kinds of their own.
    Descarga = SinDestino
    Consumo = SinDestino
    Produccion = RecepcionProd
    Salida = 12
    Traza = 13
    Trazabilidad = Traza
End Enum
