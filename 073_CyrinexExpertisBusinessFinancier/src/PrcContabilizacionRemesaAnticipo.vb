' Posts an advance remittance: PrepararDatosContabilizar builds AsientoCab headers,
' ProcesoContabilizacion.ValidarExistenDatosContabilizar checks them, then
' PrcCrearAsientoRemesaAnticipo runs over each header.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Partial Public Class PrcContabilizacionRemesaAnticipo
    Inherits Process(Of DataPrcContabilizacionRemesa)
    Public Overrides Sub RegisterTasks()
        AddTask(Of DataPrcContabilizacionRemesa, AsientoCab())(AddressOf PrepararDatosContabilizar)
        AddTask(Of AsientoCab())(AddressOf ProcesoContabilizacion.ValidarExistenDatosContabilizar)
        AddForEachTask(Of PrcCrearAsientoRemesaAnticipo)()
    End Sub
End Class
