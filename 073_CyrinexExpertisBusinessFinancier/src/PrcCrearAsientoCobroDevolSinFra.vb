' Posts the accounting entry for a returned collection without an invoice. RegisterTasks turns the
' AsientoCab into a DocumentoAsientoContable, runs TratarCobrosDevolSinFra on it and then passes
' it to AñadirAResultado. Unlike the invoiced variant, no VAT entries are added.
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

''' <summary>
'''Proceso de creación del Asiento Contable sin Factura de un Cobro Devuelto
''' </summary>
Public Class PrcCrearAsientoCobroDevolSinFra
    Inherits Process(Of AsientoCab)

    Public Overrides Sub RegisterTasks()
        AddTask(Of AsientoCab, DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.CrearDocumentoAsientoContable)

        AddTask(Of DocumentoAsientoContable)(AddressOf TratarCobrosDevolSinFra)

        AddTask(Of DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.AñadirAResultado)
    End Sub

    <Task()> Public Shared Sub TratarCobrosDevolSinFra(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        ' Each item gets all seven entries in this fixed order. This includes ApunteHaberBanco and
        ' ApunteDebeGastosAnteriores, which the grouped variant posts only once, with the last
        ' item. An empty Items array posts nothing.
        For Each elemento As ElementoContabilizar In Doc.AsientoCabecera.Items
            ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacionCobroDevol.ApunteDebeCliente, elemento, services)
            ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacionCobroDevol.ApunteDebeComisiones, elemento, services)
            ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacionCobroDevol.ApunteDebeGastos, elemento, services)
            ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacionCobroDevol.ApunteDebeBancoEfectos, elemento, services)
            ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacionCobroDevol.ApunteHaberClienteEfectos, elemento, services)
            ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacionCobroDevol.ApunteHaberBanco, elemento, services)
            ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacionCobroDevol.ApunteDebeGastosAnteriores, elemento, services)
        Next

    End Sub

End Class
