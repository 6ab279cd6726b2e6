''' <summary>
''' The bounds by which the operation-creating dialog (005 frmCrearOperacion) offers the types of
''' operation (tbBdgTipoOperacion.TipoMovimiento, whose values are TipoMovimiento's): those above
''' an entry with no movement (Entrada: SinMovimiento), but not a receipt of production (Recepcion).
''' A stock regularization and a return from manufacturing are kinds no type of operation here
''' has (TipoMovimiento holds neither), so they keep values of their own that no row holds.
''' </summary>
Public Enum BdgTipoMovimiento
    Entrada = TipoMovimiento.SinMovimiento
    Recepcion = TipoMovimiento.RecepcionProd
    Regularizacion = 100
    VueltaFabricacion = 101
End Enum
