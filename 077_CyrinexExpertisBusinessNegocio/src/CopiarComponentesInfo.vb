''' <summary>
''' What a structure copy of 004's MntoCopiaRutaEstructura moves: the source item and structure,
''' the destination item and structure (empty: the source structure's ID), and, when a single
''' component is dropped (EsComponente), that component with its quantities.
''' </summary>
<Serializable()> Public Class CopiarComponentesInfo
    Public IDArticuloOrigen As String
    Public IDEstructuraOrigen As String
    Public IDArticuloDestino As String
    Public IDEstructuraDestino As String
    Public EsComponente As Boolean
    Public IDComponente As String
    Public Cantidad As Double
    Public Merma As Double
    Public IDUdMedidaProduccion As String
    Public Factor As Double
    Public CantidadProduccion As Double
End Class
