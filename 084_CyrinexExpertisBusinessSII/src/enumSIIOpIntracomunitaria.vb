''' <summary>
''' Side of an intra-community operation: a sale (issued invoices) or a purchase (received ones).
''' </summary>
Public Enum enumSIIOpIntracomunitaria
    Venta = 0
    Compra = 1
End Enum
