''' <summary>
''' What the order point and minimum lot screens send (ArticuloAlmacen.ActualizacionDePuntoPedido,
''' ActualizacionDeLoteMinimo): the process id of their ticks, the operation, and the one value for
''' every line when the operation is Unico.
''' </summary>
<Serializable()> Public Class DataArtAlmAct
    Public IDProcess As String
    Public OperacionPP As enumPuntoPedido
    Public PuntoPedido As Double
    Public OperacionLote As enumLoteMinimo
    Public LoteMinimo As Double
End Class
