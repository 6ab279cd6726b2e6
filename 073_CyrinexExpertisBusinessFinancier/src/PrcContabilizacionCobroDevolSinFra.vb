' Ungrouped subprocesses for posting returned collections, one with an invoice and one without.
' Both prepare AsientoCab headers with PrepararDatosContabilizar, check that there is something to
' post and then run a per-header process. The two differ only in which per-header process that is.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class PrcContabilizacionCobroDevolConFra
    Inherits Process(Of DataPrcContabilizacionCobroDevol)

    Public Overrides Sub RegisterTasks()

        Me.AddTask(Of DataPrcContabilizacionCobroDevol, AsientoCab())(AddressOf ProcesoContabilizacionCobroDevol.PrepararDatosContabilizar)

        Me.AddTask(Of AsientoCab())(AddressOf ProcesoContabilizacion.ValidarExistenDatosContabilizar)

        ' Each header from PrepararDatosContabilizar is posted by PrcCrearAsientoCobroDevolConFra.
        Me.AddForEachTask(Of PrcCrearAsientoCobroDevolConFra)()

    End Sub

End Class

Public Class PrcContabilizacionCobroDevolSinFra
    Inherits Process(Of DataPrcContabilizacionCobroDevol)

    Public Overrides Sub RegisterTasks()

        Me.AddTask(Of DataPrcContabilizacionCobroDevol, AsientoCab())(AddressOf ProcesoContabilizacionCobroDevol.PrepararDatosContabilizar)

        Me.AddTask(Of AsientoCab())(AddressOf ProcesoContabilizacion.ValidarExistenDatosContabilizar)

        ' Each header is posted by PrcCrearAsientoCobroDevolSinFra.
        Me.AddForEachTask(Of PrcCrearAsientoCobroDevolSinFra)()

    End Sub

End Class
