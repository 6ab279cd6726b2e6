' Posts the accounting entry for a returned collection that carries a generated invoice.
' RegisterTasks turns the AsientoCab into a DocumentoAsientoContable, fills it in
' TratarCobrosDevolConFra and then hands it to AñadirAResultado. TratarCobrosDevolConFra first
' adds all seven entries for each item. It then adds two document-level entries: ApunteDebeIVA and
' the local ApunteHaberIVABanco, which credits the bank with the VAT on the commission. The header
' must be an AsientoCabCobroDevol, because ApunteHaberIVABanco casts it to read the bank account,
' invoice number, commission and VAT factor.
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio

''' <summary>
'''Proceso de creación del Asiento Contable con Factura de un Cobro Devuelto
''' </summary>
Public Class PrcCrearAsientoCobroDevolConFra
    Inherits Process(Of AsientoCab)

    Public Overrides Sub RegisterTasks()
        AddTask(Of AsientoCab, DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.CrearDocumentoAsientoContable)

        AddTask(Of DocumentoAsientoContable)(AddressOf TratarCobrosDevolConFra)

        AddTask(Of DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.AñadirAResultado)

    End Sub

    <Task()> Public Shared Sub TratarCobrosDevolConFra(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        ' Unlike the grouped variant, ApunteHaberBanco and ApunteDebeGastosAnteriores run for
        ' every item, not only for the last one.
        For Each elemento As ElementoContabilizar In Doc.AsientoCabecera.Items
            ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacionCobroDevol.ApunteDebeCliente, elemento, services)
            ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacionCobroDevol.ApunteDebeComisiones, elemento, services)
            ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacionCobroDevol.ApunteDebeGastos, elemento, services)
            ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacionCobroDevol.ApunteDebeBancoEfectos, elemento, services)
            ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacionCobroDevol.ApunteHaberClienteEfectos, elemento, services)
            ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacionCobroDevol.ApunteHaberBanco, elemento, services)
            ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacionCobroDevol.ApunteDebeGastosAnteriores, elemento, services)
        Next

        ' The VAT entries are added once, after the loop, so they are not repeated for each item.
        ProcessServer.ExecuteTask(Of DocumentoAsientoContable)(AddressOf ProcesoContabilizacionCobroDevol.ApunteDebeIVA, Doc, services)

        ProcessServer.ExecuteTask(Of DocumentoAsientoContable)(AddressOf ApunteHaberIVABanco, Doc, services)
    End Sub
    'Pasada de Parametros a ValoresAyB
    <Task()> Public Shared Sub ApunteHaberIVABanco(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim Apunte As Apunte
        Dim dataApunteConDoc As ProcesoContabilizacion.DataCrearApunteEnDocumento
        Dim ElementoContabilizar As ElementoContabilizar
        Dim Importe As Double
        Dim Resultado As fImporte

        ' Amounts are valued in MonedaA, whose ID and exchange rates feed the A and B conversion
        ' below.
        Dim moncache As MonedaCache = services.GetService(Of MonedaCache)()
        Dim M As MonedaInfo = moncache.MonedaA

        ElementoContabilizar = New ElementoContabilizar
        ElementoContabilizar.IDEjercicio = Doc.AsientoCabecera.IDEjercicio
        ' CType throws an InvalidCastException if the header is not an AsientoCabCobroDevol.
        ElementoContabilizar.IDCContable = CType(Doc.AsientoCabecera, AsientoCabCobroDevol).IDCContableBanco
        ElementoContabilizar.DescApunte = Doc.AsientoCabecera.DescApunte
        ' The description has the generated invoice number appended, and the same number also
        ' becomes the entry's document number.
        ElementoContabilizar.DescApunte &= ". Gastos Devolución de Fra Nº:" & CType(Doc.AsientoCabecera, AsientoCabCobroDevol).NFacturaGenerada
        ElementoContabilizar.NDocumento = CType(Doc.AsientoCabecera, AsientoCabCobroDevol).NFacturaGenerada

        ' The credited amount is the commission times the VAT factor. For example, a commission of
        ' 50 with a factor of 0.21 gives 10.5.
        Importe = CType(Doc.AsientoCabecera, AsientoCabCobroDevol).Comision * _
                  CType(Doc.AsientoCabecera, AsientoCabCobroDevol).FactorIVA

        Dim dr As New ValoresAyB(Importe, M.ID, M.CambioA, M.CambioB)
        Resultado = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, dr, services)

        Apunte = New Apunte(ElementoContabilizar)
        Apunte.ImporteApunteA = Resultado.ImporteA
        Apunte.ImporteApunteB = Resultado.ImporteB
        ' DH "H" makes this a credit line. CrearApunteEnDocumento then receives the document and
        ' this entry together.
        Apunte.DH = "H"
        dataApunteConDoc = New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, Apunte)
        ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, dataApunteConDoc, services)
    End Sub

End Class
