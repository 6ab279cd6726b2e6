' Builds one journal document for each grouped returned-collection header. It creates the document
' from the AsientoCab and adds the entry lines. It then hands the document to AñadirAResultado.
' Most lines are added per collection item, and two are added once per header: the VAT debit and
' the bank credit. The bank credit covers the fee's VAT plus the header total.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Negocio

Public Class PrcCrearAsientoCobroDevolAgrupConFra
    Inherits Process(Of AsientoCab)

    Public Overrides Sub RegisterTasks()

        Me.AddTask(Of AsientoCab, DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.CrearDocumentoAsientoContable)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf TratarCobrosDevolAgrupConFra)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.AñadirAResultado)


    End Sub

    ''' <summary>
    ''' Within each item the five lines are added in a fixed order: customer debit, commission,
    ''' expenses, bank effects, then the customer-effects credit. The VAT debit and the bank credit
    ''' follow once, after all items.
    ''' </summary>
    <Task()> Public Shared Sub TratarCobrosDevolAgrupConFra(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        'Apuntes Debe Clientes
        For Each itm As ElementoContabilizar In Doc.AsientoCabecera.Items
            ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacionCobroDevol.ApunteDebeCliente, itm, services)
            'Apuntes Debe Banco comisiones
            ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacionCobroDevol.ApunteDebeComisiones, itm, services)
            'Apuntes Debe Banco gastos
            ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacionCobroDevol.ApunteDebeGastos, itm, services)
            'Apuntes Debe Banco Efectos
            ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacionCobroDevol.ApunteDebeBancoEfectos, itm, services)
            'Apuntes Haber Clientes Efectos
            ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacionCobroDevol.ApunteHaberClienteEfectos, itm, services)
        Next

        'Apunte Debe IVA
        ProcessServer.ExecuteTask(Of DocumentoAsientoContable)(AddressOf ProcesoContabilizacionCobroDevol.ApunteDebeIVA, Doc, services)

        'Apunte Haber Iva Banco
        ProcessServer.ExecuteTask(Of DocumentoAsientoContable)(AddressOf ApunteHaberIVABanco, Doc, services)

    End Sub

    ''' <summary>
    ''' Adds one credit line to the header's bank account for the whole header. The description and
    ''' document number name the invoice generated for the return.
    ''' </summary>
    <Task()> Public Shared Sub ApunteHaberIVABanco(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim monedas As MonedaCache = services.GetService(Of MonedaCache)()
        Dim tipomoneda As MonedaInfo = monedas.MonedaA
        Dim a As Apunte
        Dim o As ProcesoContabilizacion.DataCrearApunteEnDocumento

        Dim ItemHaberIVACuenta As New ElementoContabilizar
        Dim ImporteTotal As Double
        Dim cValoresReadOnly As fImporte

        ItemHaberIVACuenta.IDEjercicio = Doc.AsientoCabecera.IDEjercicio

        ItemHaberIVACuenta.IDCContable = CType(Doc.AsientoCabecera, AsientoCabCobroDevol).IDCContableBanco
        ItemHaberIVACuenta.DescApunte = Doc.AsientoCabecera.DescApunte
        ItemHaberIVACuenta.DescApunte &= ". Gastos Devolución de Fra Nº:" & CType(Doc.AsientoCabecera, AsientoCabCobroDevol).NFacturaGenerada
        ItemHaberIVACuenta.NDocumento = CType(Doc.AsientoCabecera, AsientoCabCobroDevol).NFacturaGenerada
        ' The fee's VAT is added to the header total, with FactorIVA applied as a direct
        ' multiplier: Comision 10, FactorIVA 0.21 and ImporteTotal 500 give 502.1.
        ImporteTotal = CType(Doc.AsientoCabecera, AsientoCabCobroDevol).Comision * CType(Doc.AsientoCabecera, AsientoCabCobroDevol).FactorIVA + CType(Doc.AsientoCabecera, AsientoCabCobroDevol).ImporteTotal

        Dim DatosImporte As New ValoresAyB(ImporteTotal, tipomoneda.ID, tipomoneda.CambioA, tipomoneda.CambioB)
        ' The amount is converted into both currencies A and B from the rates of currency A, so
        ' the line carries the two amounts taken from the result.
        cValoresReadOnly = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, DatosImporte, services)

        a = New Apunte(ItemHaberIVACuenta)
        a.ImporteApunteA = cValoresReadOnly.ImporteA
        a.ImporteApunteB = cValoresReadOnly.ImporteB

        ' Marks the line as a credit ("H"), which is the side opposite to the debit lines added in
        ' TratarCobrosDevolAgrupConFra.
        a.DH = "H"

        ' Creamos el apunte de contra banco
        o = New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, a)
        ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, o, services)
    End Sub
End Class
