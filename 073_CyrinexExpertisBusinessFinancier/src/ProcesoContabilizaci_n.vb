' Turns the simulated expense rows of one accounting process into journal entries made of expense
' lines and bank lines. PrcContabilizacionGasto runs a fixed task chain: initial data,
' PrepararDatosContabilizar builds an array of entry headers from the SimulacionContableGasto
' table, the array is checked, each header goes through PrcCrearAsientoGasto, and the result is
' collected. With multiple accounting on, a row can go to the main year, the tax year or both,
' depending on its Contabilizado state. PrcCrearAsientoGasto creates one document per header and
' fills it with CuentaGasto and then CuentaBanco.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.Global

Public Class PrcContabilizacionGasto
    Inherits BusinessProcesses.Process(Of DataPrcContabilizacionGasto, ResultContabilizacion)

#Region " Registro de las Tareas "

    ''' <summary>
    ''' Task order matters: each task's output type feeds the next, so the headers built by
    ''' PrepararDatosContabilizar are what the for-each step iterates.
    ''' </summary>
    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcContabilizacionGasto)(AddressOf ProcesoContabilizacion.DatosIniciales)

        Me.AddTask(Of DataPrcContabilizacionGasto, AsientoCab())(AddressOf PrcContabilizacionGasto.PrepararDatosContabilizar)

        Me.AddTask(Of AsientoCab())(AddressOf ProcesoContabilizacion.ValidarExistenDatosContabilizar)

        ' Runs PrcCrearAsientoGasto once per header in the AsientoCab array returned by the
        ' previous tasks.
        Me.AddForEachTask(Of PrcCrearAsientoGasto)()

        Me.AddTask(Of Object, ResultContabilizacion)(AddressOf ProcesoContabilizacion.GetResultado)

    End Sub

#End Region

#Region "Preparar Datos para Contabilizar"

    ''' <summary>
    ''' Builds the entry headers: one per year when grouping by bank, or one per row and year
    ''' otherwise, each holding ElementoContabilizar items that point at their source DataRow.
    ''' </summary>
    <Task()> Public Shared Function PrepararDatosContabilizar(ByVal data As DataPrcContabilizacionGasto, ByVal services As ServiceProvider) As AsientoCab()
        Dim dts As DataTable
        Dim fCriterio As New Filter
        fCriterio.Add(New GuidFilterItem("IDProcess", data.IDProcess))
        'Me indica si tengo o no que contabilizar el apunte de iva
        Dim parametro As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()
        ' Only rows of this process that are not yet posted in every year are picked up.
        If parametro.ContabilidadMultiple Then
            ' With multiple accounting, rows in either partial state are selected again; the loop
            ' below decides which book each row still goes to.
            Dim fEstado As New Filter(FilterUnionOperator.Or)
            fEstado.Add(New NumberFilterItem("Contabilizado", FilterOperator.Equal, enumContabilizado.NoContabilizado))
            fEstado.Add(New NumberFilterItem("Contabilizado", FilterOperator.Equal, enumContabilizado.ContabilizadoCB))
            fEstado.Add(New NumberFilterItem("Contabilizado", FilterOperator.Equal, enumContabilizado.ContabilizadoCBX))
            fCriterio.Add(fEstado)
        Else
            fCriterio.Add(New NumberFilterItem("Contabilizado", FilterOperator.Equal, enumContabilizado.NoContabilizado))
        End If
        ' Reads only rows of this process, because the IDProcess item and the state filter are
        ' combined in fCriterio.
        dts = New DataEngine().Filter("SimulacionContableGasto", fCriterio)
        Dim oDocumentosAsientoContable() As AsientoCabGasto = {}
        Dim oDocumentosAsientoContableTmp() As AsientoCabGasto = {}

        ' The exercise cache is only used with multiple accounting, to find the tax year linked to
        ' the main year.
        Dim myEjercicioContableCache As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()

        If parametro.ContabilidadMultiple Then
            Dim EjercicioInfo As EjercicioContableInfo = myEjercicioContableCache.GetEntity(data.IDEjercicio)
            ' Stored on the shared data object, so every row and the grouped tax header below read
            ' this value.
            data.IDEjercicioTributario = EjercicioInfo.IDEjercicioTributario
        End If

        ' With grouping, one header per year is created before the loop and every row is added to
        ' it; its bank line later carries the summed amount.
        If data.AgruparBanco Then

            ReDim Preserve oDocumentosAsientoContable(oDocumentosAsientoContable.Length)

            oDocumentosAsientoContable(oDocumentosAsientoContable.Length - 1) = New AsientoCabGasto(data.IDEjercicio, data.FechaApunte, enumDiarioTipoApunte.Compra, data.AgruparBanco)
            'En tabla diario tenemos un tipo de apunte para gasto 11 y Contabilidad multiple tiene el 17, mientras que tenemos el 11 para compras y contabildiad multiple compruebo movimiento en cada uno.
            If parametro.ContabilidadMultiple Then
                ' No tax-year header is made when the year has no tax year; the loop then writes
                ' no tax elements either, since each row's tax ID starts from this same empty
                ' value.
                If Length(data.IDEjercicioTributario) > 0 Then
                    ReDim Preserve oDocumentosAsientoContableTmp(oDocumentosAsientoContableTmp.Length)
                    oDocumentosAsientoContableTmp(oDocumentosAsientoContableTmp.Length - 1) = New AsientoCabGasto(data.IDEjercicioTributario, data.FechaApunte, enumDiarioTipoApunte.CompraContabilidadMultiple, data.AgruparBanco)
                End If
            End If
        End If

        Dim IDCContableBanco As String
        Dim bancoPropioInfoCache As EntityInfoCache(Of BancoPropioInfo)
        bancoPropioInfoCache = services.GetService(Of EntityInfoCache(Of BancoPropioInfo))()
        ' IDCContableBanco stays Nothing when no own bank is given or the cache entry has no ID;
        ' CuentaBanco then falls back to the template account.
        If Length(data.IDBancoPropio) > 0 Then
            Dim oBancoPropioInfo As BancoPropioInfo
            oBancoPropioInfo = bancoPropioInfoCache.GetEntity(data.IDBancoPropio)
            If Length(oBancoPropioInfo.IDBancoPropio) > 0 Then
                IDCContableBanco = oBancoPropioInfo.CContable
            End If
        End If

        ' This sums the rows each year still has to post and is used as the grouped bank
        ' amount. For example, rows of 100 and 50.25 give 150.25. An empty table yields DBNull,
        ' which Nz turns into 0.
        Dim Total As Double = Nz(dts.Compute("SUM(ImporteA)", "Contabilizado <> " & enumContabilizado.ContabilizadoCB), 0)
        ' Same sum for the tax book, leaving out ContabilizadoCBX rows: rows of 100
        ' (NoContabilizado) and 50.25 (ContabilizadoCBX) give TotalTributario 100 while Total
        ' gives 150.25.
        Dim TotalTributario As Double = Nz(dts.Compute("SUM(ImporteA)", "Contabilizado <> " & enumContabilizado.ContabilizadoCBX), 0)
        Dim myAssignRows() As DataRow
        myAssignRows = dts.Select()

        For Each dr As DataRow In myAssignRows
            Dim IDEjercicioTributario As String = data.IDEjercicioTributario
            Dim IDEjercicio As String = data.IDEjercicio

            ' Clearing a local year ID drops the row from that year: a ContabilizadoCBX row gets
            ' only a main-year item, a ContabilizadoCB row only a tax-year item.
            If dr("Contabilizado") = enumContabilizado.ContabilizadoCBX Then
                IDEjercicioTributario = String.Empty
            End If

            If dr("Contabilizado") = enumContabilizado.ContabilizadoCB Then
                IDEjercicio = String.Empty
            End If
            ' Without grouping a fresh header is appended per row and year, so the writes below to
            ' the last array element always target this row's own header.
            If data.AgruparBanco = False Then

                If Length(IDEjercicio) > 0 Then
                    ReDim Preserve oDocumentosAsientoContable(oDocumentosAsientoContable.Length)
                    oDocumentosAsientoContable(oDocumentosAsientoContable.Length - 1) = New AsientoCabGasto(IDEjercicio, data.FechaApunte, enumDiarioTipoApunte.Compra, data.AgruparBanco)
                End If
                If parametro.ContabilidadMultiple Then
                    If Length(IDEjercicioTributario) > 0 Then
                        ReDim Preserve oDocumentosAsientoContableTmp(oDocumentosAsientoContableTmp.Length)
                        oDocumentosAsientoContableTmp(oDocumentosAsientoContableTmp.Length - 1) = New AsientoCabGasto(IDEjercicioTributario, data.FechaApunte, enumDiarioTipoApunte.CompraContabilidadMultiple, data.AgruparBanco)
                    End If
                End If
            End If

            ' In grouped mode the last element is the shared header, so ImporteTotal is rewritten
            ' with the same Total on every pass.
            If Length(IDEjercicio) > 0 Then
                oDocumentosAsientoContable(oDocumentosAsientoContable.Length - 1).IDCContableBanco = IDCContableBanco
                oDocumentosAsientoContable(oDocumentosAsientoContable.Length - 1).DescApunte = data.DescApunte
                If data.AgruparBanco Then
                    oDocumentosAsientoContable(oDocumentosAsientoContable.Length - 1).ImporteTotal = Total
                End If
                Dim oEP As New ElementoContabilizar
                oEP.IDDocumento = CInt(dr("IDDocumento"))
                ' Concatenating with String.Empty turns a DBNull Cuenta into an empty string,
                ' which lets CuentaGasto fall back to the template account.
                oEP.IDCContable = dr("Cuenta") & String.Empty
                oEP.Row = dr
                oDocumentosAsientoContable(oDocumentosAsientoContable.Length - 1).Add(oEP)
            End If
            ' Tax items mirror the main-year ones but use TotalTributario and the
            ' CompraContabilidadMultiple header type.
            If parametro.ContabilidadMultiple Then
                If Length(IDEjercicioTributario) > 0 Then
                    Dim oEPT As New ElementoContabilizar
                    oEPT.IDDocumento = CInt(dr("IDDocumento"))
                    oEPT.IDCContable = dr("Cuenta") & String.Empty
                    oEPT.Row = dr
                    oDocumentosAsientoContableTmp(oDocumentosAsientoContableTmp.Length - 1).DescApunte = data.DescApunte
                    oDocumentosAsientoContableTmp(oDocumentosAsientoContableTmp.Length - 1).IDCContableBanco = IDCContableBanco
                    If data.AgruparBanco Then
                        oDocumentosAsientoContableTmp(oDocumentosAsientoContableTmp.Length - 1).ImporteTotal = TotalTributario
                    End If
                    oDocumentosAsientoContableTmp(oDocumentosAsientoContableTmp.Length - 1).Add(oEPT)
                End If
            End If
        Next
        ' Tax-year headers are appended after all main-year headers, so the returned array lists
        ' the main book entries first.
        If Not oDocumentosAsientoContableTmp Is Nothing AndAlso oDocumentosAsientoContableTmp.Length > 0 Then
            For i As Integer = 0 To oDocumentosAsientoContableTmp.Length - 1
                ReDim Preserve oDocumentosAsientoContable(oDocumentosAsientoContable.Length)
                oDocumentosAsientoContable(oDocumentosAsientoContable.Length - 1) = oDocumentosAsientoContableTmp(i)
            Next
        End If

        Return oDocumentosAsientoContable

    End Function
#End Region

End Class

Public Class PrcCrearAsientoGasto
    Inherits BusinessProcesses.Process(Of AsientoCab)

#Region " Registro de las Tareas "

    Public Overrides Sub RegisterTasks()
        ' Each header becomes its own document; the following tasks all work on that document.
        Me.AddTask(Of AsientoCab, DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.CrearDocumentoAsientoContable)

        'Creamos las cuentas linea del asiento
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf PrcCrearAsientoGasto.CuentaGasto)

        ' Must stay after CuentaGasto: it overwrites IDCContable, DescApunte and NDocumento on the
        ' same element objects CuentaGasto already read.
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf PrcCrearAsientoGasto.CuentaBanco)

        Me.AddTask(Of DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.AñadirAResultado)

    End Sub

#End Region

#Region " Crear Gasto "

    ''' <summary>
    ''' Adds one expense line per item with non-zero ImporteA, taking the debit/credit side and
    ''' description suffix from the CuentaGasto template of the Gasto set; with no template nothing
    ''' is added.
    ''' </summary>
    <Task()> Public Shared Sub CuentaGasto(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)

        Dim dataPlantilla As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaGasto", "Gasto")
        Dim Plantilla As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, dataPlantilla, services)
        If Not Plantilla Is Nothing Then
            Dim MonedaCache As MonedaCache
            MonedaCache = services.GetService(Of MonedaCache)()
            Dim MonedaAInfo As MonedaInfo = MonedaCache.MonedaA
            For Each oElem As ElementoContabilizar In Doc.AsientoCabecera.Items
                ' Zero or DBNull amounts are skipped here, so such rows get no expense line.
                If Nz(oElem.Row("ImporteA"), 0) <> 0 Then
                    ' An item keeps the row's own Cuenta; the template account is used only when
                    ' the row had none.
                    If Length(oElem.IDCContable) = 0 Then
                        oElem.IDCContable = Plantilla.IDCContable
                    End If
                    oElem.DescApunte = Doc.AsientoCabecera.DescApunte
                    ' The line text is the header description followed by the template text,
                    ' before any substitution below.
                    oElem.DescApunte = oElem.DescApunte & Plantilla.DescApunte

                    'Sustituye el campo descapunte, si se ha elegido  "soloconcepto", cogemos el Concepto del documen principal
                    ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, oElem, services)

                    oElem.NDocumento = oElem.Row("IDObra") & String.Empty
                    ' ImporteA is taken as an amount in currency A and converted with MonedaA's
                    ' rates, filling both A and B amounts of the line.
                    Dim oAyB As New ValoresAyB(Nz(oElem.Row("ImporteA"), 0), MonedaAInfo.ID, MonedaAInfo.CambioA, MonedaAInfo.CambioB)
                    Dim oValoresAyB As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, oAyB, services)

                    Dim oApunte As New Apunte(oElem)
                    oApunte.ImporteApunteA = oValoresAyB.ImporteA
                    oApunte.ImporteApunteB = oValoresAyB.ImporteB
                    oApunte.DH = Plantilla.DH

                    Dim oDataCrearApunteEnDocumento As New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, oApunte)
                    ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, oDataCrearApunteEnDocumento, services)
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Adds bank lines using the CuentaBanco template: one per item without grouping, or a single
    ''' line on the last item with grouping; with no template nothing is added.
    ''' </summary>
    <Task()> Public Shared Sub CuentaBanco(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim dataPlantilla As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaBanco", "Gasto")
        Dim Plantilla As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, dataPlantilla, services)
        If Not Plantilla Is Nothing Then
            Dim _AsientoCab As AsientoCabGasto = Doc.AsientoCabecera

            Dim n As Integer
            Dim MonedaCache As MonedaCache
            MonedaCache = services.GetService(Of MonedaCache)()
            Dim MonedaAInfo As MonedaInfo = MonedaCache.MonedaA

            For Each oElem As ElementoContabilizar In Doc.AsientoCabecera.Items
                ' n counts items from 1, so in grouped mode only the item where n equals
                ' Items.Count yields the bank line.
                n = n + 1

                'Comprobamos si cuenta Gasto o Banco
                'Si agrupa  y  n=Nº de Items == Si Comprobamos Banco
                'de lo contario si no agrupa, se va a comprobar Banco.

                Dim omi As Boolean = (((_AsientoCab.AgruparPorBanco AndAlso _AsientoCab.AgruparPorBanco AndAlso (Doc.AsientoCabecera.Items.Count = n))) OrElse (_AsientoCab.AgruparPorBanco = False))

                If omi Then
                    'Me queda concretar más la cuenta contable, para ver si la saco de la plantilla o de InstruccionPago
                    If Length(_AsientoCab.IDCContableBanco) > 0 AndAlso True Then
                        oElem.IDCContable = _AsientoCab.IDCContableBanco
                    Else
                        oElem.IDCContable = Plantilla.IDCContable
                    End If

                    'Concatenamos con el concepto de la cabecera y añadimos la Descripcion del apunte de la plantilla
                    oElem.DescApunte = Doc.AsientoCabecera.DescApunte
                    oElem.DescApunte = oElem.DescApunte & Plantilla.DescApunte

                    oElem.NDocumento = oElem.Row("IDObra") & String.Empty
                    'Sustituye el campo descapunte, si se ha elegido  "soloconcepto", cogemos el Concepto del documen principal
                    ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, oElem, services)

                    'Le asignamos la moneda la Pago

                    If ((_AsientoCab.AgruparPorBanco AndAlso _AsientoCab.AgruparPorBanco AndAlso (Doc.AsientoCabecera.Items.Count = n))) Then
                        ' Grouped: the line carries the header total from
                        ' PrepararDatosContabilizar, e.g. 150.25 for rows of 100 and 50.25, and
                        ' the last item's own amount is not used.
                        Doc.ImporteBancoA = _AsientoCab.ImporteTotal
                    ElseIf _AsientoCab.AgruparPorBanco = False Then
                        ' Ungrouped: each row's own amounts are used; unlike CuentaGasto, zero
                        ' amounts are not skipped here.
                        Doc.ImporteBancoA = Nz(oElem.Row("ImporteA"), 0)
                        Doc.ImporteBancoB = Nz(oElem.Row("ImporteB"), 0)
                    End If

                    ' Only ImporteBancoA feeds the conversion, so the B amount of the line is
                    ' recomputed from A with MonedaA's rates rather than taken from ImporteBancoB.
                    Dim oAyB As New ValoresAyB(Doc.ImporteBancoA, MonedaAInfo.ID, MonedaAInfo.CambioA, MonedaAInfo.CambioB)
                    Dim oValoresAyB As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, oAyB, services)

                    Dim oApunte As New Apunte(oElem)
                    oApunte.DH = Plantilla.DH
                    oApunte.ImporteApunteA = oValoresAyB.ImporteA
                    oApunte.ImporteApunteB = oValoresAyB.ImporteB

                    Dim oDataCrearApunteEnDocumento As New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, oApunte)
                    ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, oDataCrearApunteEnDocumento, services)
                End If

            Next
        End If
    End Sub


#End Region

End Class
