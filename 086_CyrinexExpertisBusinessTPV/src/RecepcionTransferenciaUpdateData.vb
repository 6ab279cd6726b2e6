' Serializable holder of two string arrays and an array of StockUpdateData values.
Imports Cyrinex.Expertis.Business.Negocio

<Serializable()> Public Class RecepcionTransferenciaUpdateData

    Public IDAlbaranTransferencia() As String
    Public NAlbaran() As String

    Public StockUpdateData() As StockUpdateData
End Class
