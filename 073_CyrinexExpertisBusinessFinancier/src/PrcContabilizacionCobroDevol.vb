' Posts returned collections. DatosIniciales runs first, then one of four subprocesses chosen by
' AgruparPorBanco and GenerarFactura, then GetResultado builds the ResultContabilizacion. The four
' predicates cover grouped and ungrouped posting, each with and without an invoice. When both
' flags are plain true or false, exactly one predicate holds. Each grouped subprocess prepares the
' AsientoCab headers, checks that there is something to post and runs its own entry-creation
' process for each header.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses


Public Class PrcContabilizacionCobroDevol
    Inherits Process(Of DataPrcContabilizacionCobroDevol, ResultContabilizacion)


    Public Overrides Sub RegisterTasks()

        Me.AddTask(Of DataPrcContabilizacionCobroDevol)(AddressOf ProcesoContabilizacion.DatosIniciales)

        ' Each AddIfThenTask runs its subprocess with the same input only when its predicate
        ' returns True. The predicates are checked in the order they are registered.
        Me.AddIfThenTask(Of PrcContabilizacionCobroDevolConFra, DataPrcContabilizacionCobroDevol)(AddressOf No_Agrupar_GenerarFactura)

        Me.AddIfThenTask(Of PrcContabilizacionCobroDevolSinFra, DataPrcContabilizacionCobroDevol)(AddressOf No_Agrupar_No_GenerarFactura)

        Me.AddIfThenTask(Of PrcContabilizacionCobroDevolAgrupConFra, DataPrcContabilizacionCobroDevol)(AddressOf Agrupar_GenerarFactura)

        Me.AddIfThenTask(Of PrcContabilizacionCobroDevolAgrupSinFra, DataPrcContabilizacionCobroDevol)(AddressOf Agrupar_No_GenerarFactura)

        Me.AddTask(Of Object, ResultContabilizacion)(AddressOf ProcesoContabilizacion.GetResultado)


    End Sub

    <Task()> Public Shared Function No_Agrupar_GenerarFactura(ByVal data As DataPrcContabilizacionCobroDevol, ByVal services As ServiceProvider) As Boolean

        ' True only for ungrouped posting that generates an invoice.
        Return (Not data.AgruparPorBanco AndAlso data.GenerarFactura = True)

    End Function

    <Task()> Public Shared Function No_Agrupar_No_GenerarFactura(ByVal data As DataPrcContabilizacionCobroDevol, ByVal services As ServiceProvider) As Boolean

        Return (Not data.AgruparPorBanco AndAlso data.GenerarFactura = False)

    End Function

    <Task()> Public Shared Function Agrupar_GenerarFactura(ByVal data As DataPrcContabilizacionCobroDevol, ByVal services As ServiceProvider) As Boolean

        ' True only when grouping by bank and generating an invoice.
        Return (data.AgruparPorBanco AndAlso data.GenerarFactura = True)

    End Function

    <Task()> Public Shared Function Agrupar_No_GenerarFactura(ByVal data As DataPrcContabilizacionCobroDevol, ByVal services As ServiceProvider) As Boolean

        Return (data.AgruparPorBanco AndAlso data.GenerarFactura = False)

    End Function

End Class

''' <summary>
''' The grouped subprocess that generates an invoice. It differs from the grouped subprocess without
''' an invoice only in the per-header process run at the end.
''' </summary>
Public Class PrcContabilizacionCobroDevolAgrupConFra
    Inherits Process(Of DataPrcContabilizacionCobroDevol)

    Public Overrides Sub RegisterTasks()

        Me.AddTask(Of DataPrcContabilizacionCobroDevol, AsientoCab())(AddressOf ProcesoContabilizacionCobroDevol.PrepararDatosContabilizar)

        Me.AddTask(Of AsientoCab())(AddressOf ProcesoContabilizacion.ValidarExistenDatosContabilizar)

        ' Runs PrcCrearAsientoCobroDevolAgrupConFra once for each AsientoCab returned by
        ' PrepararDatosContabilizar.
        Me.AddForEachTask(Of PrcCrearAsientoCobroDevolAgrupConFra)()

    End Sub
End Class

Public Class PrcContabilizacionCobroDevolAgrupSinFra
    Inherits Process(Of DataPrcContabilizacionCobroDevol)

    Public Overrides Sub RegisterTasks()

        Me.AddTask(Of DataPrcContabilizacionCobroDevol, AsientoCab())(AddressOf ProcesoContabilizacionCobroDevol.PrepararDatosContabilizar)

        Me.AddTask(Of AsientoCab())(AddressOf ProcesoContabilizacion.ValidarExistenDatosContabilizar)

        Me.AddForEachTask(Of PrcCrearAsientoCobroDevolAgrupSinFra)()

    End Sub

End Class
