''' <summary>
''' The document whose lines an item typed at the till goes to: a sales delivery note (the ticket)
''' or a sales order. The screens name each one in the singular, the plural or with "Venta";
''' Articulo is an item looked up alone (no document) and Ninguna none (negative: the typed item's
''' constructors then fall back to the delivery note).
''' </summary>
Public Enum EnumEntidadArticulo
    Ninguna = -1
    AlbaranVenta = 0
    Albaranes = AlbaranVenta
    AlbaranesVenta = AlbaranVenta
    PedidoVenta = 1
    Pedidos = PedidoVenta
    PedidosVenta = PedidoVenta
    Articulo = 2
End Enum
