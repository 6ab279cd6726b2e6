' Builds the accounting entry for the disposal ("BajaElemento") of elements. RegisterTasks runs,
' in order, the creation of a DocumentoAsientoContable from the AsientoCab, three tasks that
' append lines to it, and AñadirAResultado. Each line task fetches its "BajaElemento" template
' through GetInfoPlantilla and adds nothing when none is found. Otherwise, for each item of the
' header, it overwrites the item's IDCContable and DescApunte, converts a currency-A amount into A
' and B values, builds an Apunte from the item with the template's DH and appends it to the
' document. Because the items are shared, each task's account and description replace those set by
' the previous task.
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio

Public Class PrcCrearAsientoBajaElemento

    Inherits Process(Of AsientoCab)

    Public Overrides Sub RegisterTasks()
        ' Only this first task takes the AsientoCab; the DocumentoAsientoContable it returns is
        ' the input of the four tasks after it.
        Me.AddTask(Of AsientoCab, DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.CrearDocumentoAsientoContable)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf CuentaFondo)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf CuentaPerdidas)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf CuentaFC)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.AñadirAResultado)
    End Sub

    ''' <summary>
    ''' Adds one line per header item. The account is the item's CCFondoAmortiz, or the template
    ''' account when that column is null. The amount is ValorAmortizadoElementoA, with null counting
    ''' as 0, so a null value still yields a zero-amount line.
    ''' </summary>
    <TaskAttribute()> _
    Public Shared Sub CuentaFondo(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim dataInfoPlantilla As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaFondo", "BajaElemento")
        Dim plantillaInfo As ApuntePlantillaInfo
        plantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, dataInfoPlantilla, services)
        If Not plantillaInfo Is Nothing Then
            ' MonedaA supplies the currency ID and the exchange rates used for every line's
            ' amount.
            Dim cache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim monedaA As MonedaInfo = cache.MonedaA
            Dim apunteToCreate As Apunte
            Dim dataCrearApunte As ProcesoContabilizacion.DataCrearApunteEnDocumento
            Dim fImporte As fImporte
            For Each dr As ElementoContabilizar In Doc.AsientoCabecera.Items
                dr.IDCContable = CStr(Nz(dr.Row("CCFondoAmortiz"), plantillaInfo.IDCContable))
                dr.DescApunte = Doc.AsientoCabecera.DescApunte
                ' The description is the header's text followed by the template's, and the
                ' combined text is passed with the item to SustituirCampoValorDescApunte.
                dr.DescApunte &= plantillaInfo.DescApunte
                ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, dr, services)
                Dim valores As New Business.Negocio.ValoresAyB(CDbl(Nz(dr.Row("ValorAmortizadoElementoA"), 0)), monedaA.ID, monedaA.CambioA, monedaA.CambioB)
                ' MantenimientoValoresImporteAyB returns the amount as ImporteA and ImporteB,
                ' which become the line's two amounts.
                fImporte = ProcessServer.ExecuteTask(Of Business.Negocio.ValoresAyB, Business.Negocio.fImporte)(AddressOf Business.Negocio.NegocioGeneral.MantenimientoValoresImporteAyB, valores, services)
                apunteToCreate = New Apunte(dr)
                apunteToCreate.ImporteApunteA = fImporte.ImporteA
                apunteToCreate.ImporteApunteB = fImporte.ImporteB
                apunteToCreate.DH = plantillaInfo.DH
                apunteToCreate.IDConcepto = dr.IDConcepto
                ' The line is appended to Doc through CrearApunteEnDocumento, with one call per
                ' item.
                dataCrearApunte = New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, apunteToCreate)
                ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, dataCrearApunte, services)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Adds one line per item for the losses account; the amount comes from PerdidasInmovA, with
    ''' null counting as 0.
    ''' </summary>
    <TaskAttribute()> _
    Public Shared Sub CuentaPerdidas(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim dataInfoPlantilla As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaPerdidas", "BajaElemento")
        Dim plantillaInfo As ApuntePlantillaInfo
        plantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, dataInfoPlantilla, services)
        If Not plantillaInfo Is Nothing Then
            Dim cache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim monedaA As MonedaInfo = cache.MonedaA
            Dim apunteToCreate As Apunte
            Dim dataCrearApunte As ProcesoContabilizacion.DataCrearApunteEnDocumento
            Dim fImporte As fImporte
            For Each dr As ElementoContabilizar In Doc.AsientoCabecera.Items
                ' Account priority is the header's own IDCContable when it is not empty, then the
                ' item's CCPerdidasInmov, then the template account. Because of the CType, the
                ' header must be an AsientoCabBajaElemento or an InvalidCastException is thrown.
                If Length(CType(dr.AsientoCabecera, AsientoCabBajaElemento).IDCContable) > 0 Then
                    dr.IDCContable = CType(dr.AsientoCabecera, AsientoCabBajaElemento).IDCContable
                Else
                    dr.IDCContable = CStr(Nz(dr.Row("CCPerdidasInmov"), plantillaInfo.IDCContable))
                End If
                dr.DescApunte = Doc.AsientoCabecera.DescApunte
                dr.DescApunte &= plantillaInfo.DescApunte
                ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, dr, services)
                Dim valores As New Business.Negocio.ValoresAyB(CDbl(Nz(dr.Row("PerdidasInmovA"), 0)), monedaA.ID, monedaA.CambioA, monedaA.CambioB)
                fImporte = ProcessServer.ExecuteTask(Of Business.Negocio.ValoresAyB, Business.Negocio.fImporte)(AddressOf Business.Negocio.NegocioGeneral.MantenimientoValoresImporteAyB, valores, services)
                apunteToCreate = New Apunte(dr)
                apunteToCreate.ImporteApunteA = fImporte.ImporteA
                apunteToCreate.ImporteApunteB = fImporte.ImporteB
                apunteToCreate.DH = plantillaInfo.DH
                apunteToCreate.IDConcepto = dr.IDConcepto
                dataCrearApunte = New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, apunteToCreate)
                ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, dataCrearApunte, services)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other two tasks, the lines here come from the NegEnlaceContableBajaElementoFC
    ''' rows for each item, one line per row. Each line uses that row's CContable, or the template
    ''' account when it is null.
    ''' </summary>
    <TaskAttribute()> _
    Public Shared Sub CuentaFC(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim dataInfoPlantilla As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaFC", "BajaElemento")
        Dim plantillaInfo As ApuntePlantillaInfo
        plantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, dataInfoPlantilla, services)
        If Not plantillaInfo Is Nothing Then
            ' One DataEngine serves the queries of all items.
            Dim engine As New DataEngine
            Dim cache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim monedaA As MonedaInfo = cache.MonedaA
            Dim apunteToCreate As Apunte
            Dim dataCrearApunte As ProcesoContabilizacion.DataCrearApunteEnDocumento
            Dim fImporte As fImporte
            For Each dr As ElementoContabilizar In Doc.AsientoCabecera.Items
                ' The account is cleared first. An item whose query returns no rows gets no line,
                ' and each returned row sets its own account below.
                dr.IDCContable = String.Empty
                dr.DescApunte = Doc.AsientoCabecera.DescApunte
                dr.DescApunte &= plantillaInfo.DescApunte
                ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, dr, services)
                Dim filtro As New Filter
                filtro.Add(New StringFilterItem("IDElemento", dr.NDocumento))
                ' Rows are matched by the item's NDocumento as IDElemento and by the header's
                ' IDProcess.
                filtro.Add(New GuidFilterItem("IDProcess", Doc.AsientoCabecera.IDProcess))
                Dim ImporteTotalFrasA As Double
                ImporteTotalFrasA = CType(dr.AsientoCabecera, AsientoCabBajaElemento).ImporteTotalFrasA
                Dim dt As DataTable = engine.Filter("NegEnlaceContableBajaElementoFC", filtro)
                For Each row As DataRow In dt.Rows
                    dr.IDCContable = CStr(Nz(row("CContable"), plantillaInfo.IDCContable))
                    Dim importe As Double
                    ' The row's share of the invoices total is applied to the item's
                    ' ValorTotalRevalElementoA and rounded to currency A's decimals. For example,
                    ' ImporteA 300, ValorTotalRevalElementoA 1000 and ImporteTotalFrasA 1200 give
                    ' 300*1000/1200 = 250. A zero total skips the division.
                    If ImporteTotalFrasA <> 0 Then importe = xRound(CDbl((row("ImporteA") * dr.Row("ValorTotalRevalElementoA")) / ImporteTotalFrasA), monedaA.NDecimalesImporte)
                    Dim valores As New Business.Negocio.ValoresAyB(importe, monedaA.ID, monedaA.CambioA, monedaA.CambioB)
                    fImporte = ProcessServer.ExecuteTask(Of Business.Negocio.ValoresAyB, Business.Negocio.fImporte)(AddressOf Business.Negocio.NegocioGeneral.MantenimientoValoresImporteAyB, valores, services)
                    apunteToCreate = New Apunte(dr)
                    apunteToCreate.ImporteApunteA = fImporte.ImporteA
                    apunteToCreate.ImporteApunteB = fImporte.ImporteB
                    apunteToCreate.DH = plantillaInfo.DH
                    apunteToCreate.IDConcepto = dr.IDConcepto
                    dataCrearApunte = New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, apunteToCreate)
                    ' Each row adds its own line, so a single item can produce several lines.
                    ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, dataCrearApunte, services)
                Next
            Next
        End If
    End Sub

End Class
