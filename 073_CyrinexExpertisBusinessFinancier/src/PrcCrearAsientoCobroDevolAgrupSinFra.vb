' Posts the accounting entry for a returned collection whose items are grouped without an invoice.
' RegisterTasks chains three tasks in order: the AsientoCab is turned into a
' DocumentoAsientoContable, TratarCobrosDevolAgrupSinFra adds the entries for each item, and the
' resulting document is then passed to AñadirAResultado.
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

''' <summary>
''' Proceso de creación del Asiento Contable par un Cobro Devuelto
''' </summary>
Public Class PrcCrearAsientoCobroDevolAgrupSinFra
    Inherits Process(Of AsientoCab)

    Public Overrides Sub RegisterTasks()
        AddTask(Of AsientoCab, DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.CrearDocumentoAsientoContable)
        AddTask(Of DocumentoAsientoContable)(AddressOf TratarCobrosDevolAgrupSinFra)
        AddTask(Of DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.AñadirAResultado)
    End Sub

    <Task()> Public Shared Sub TratarCobrosDevolAgrupSinFra(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        ' Counts the items visited so far, so the loop can tell when it reaches the last one.
        ' Items is an array, so its Length gives the total to compare against.
        Dim iCpt As Int32
        For Each elemento As ElementoContabilizar In Doc.AsientoCabecera.Items
            iCpt += 1
            ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacionCobroDevol.ApunteDebeCliente, elemento, services)
            ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacionCobroDevol.ApunteDebeComisiones, elemento, services)
            ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacionCobroDevol.ApunteDebeGastos, elemento, services)
            ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacionCobroDevol.ApunteDebeBancoEfectos, elemento, services)
            ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacionCobroDevol.ApunteHaberClienteEfectos, elemento, services)
            ' ApunteHaberBanco and ApunteDebeGastosAnteriores run once per document, using the
            ' last item. For example, with three items they run only when iCpt reaches 3. With an
            ' empty Items array nothing is posted at all.
            If (iCpt = Doc.AsientoCabecera.Items.Length) Then
                ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacionCobroDevol.ApunteHaberBanco, elemento, services)
                ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacionCobroDevol.ApunteDebeGastosAnteriores, elemento, services)
            End If
        Next
    End Sub
End Class
