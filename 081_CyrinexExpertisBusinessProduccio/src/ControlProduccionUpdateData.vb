''' <summary>
''' What posting a production report changed: the tables of the order header, the report and its
''' structure control rows, and the stock movements of the finished goods (Entradas) and of the
''' materials consumed (Salidas).
''' </summary>
<Serializable()> Public Class ControlProduccionUpdateData
    Public OrdenFabricacion As DataTable
    Public OFControl As DataTable
    Public OFControlEstructura As DataTable
    Public Entradas() As StockUpdateData
    Public Salidas() As StockUpdateData
End Class
