''' <summary>
''' Holds an article ID, a warehouse ID, a date and a calculation basis, which is one of three enum
''' values numbered 0 to 2.
''' </summary>
Public Structure DatosEvolucionDisponibilidad
    Public IDArticulo As String
    Public IDAlmacen As String
    Public BaseCalculo As BaseCalculoEvolucionDisponibilidad
    Public Fecha As Date
End Structure

Public Enum BaseCalculoEvolucionDisponibilidad
    PedidoVenta = 0
    PedidoCompra = 1
    Obra = 2
End Enum
