' Posts sales delivery-note lines to the ledger as a process. After the initial data step,
' PrepararDatosContabilizar turns the requested lines into AsientoCab headers, each header runs
' through PrcCrearAsientoAlbaranVenta, and the results are gathered. Each header holds one
' ElementoContabilizar wrapping the view row of a delivery line, and the child process turns it
' into a customer-account entry and a merchandise-account entry valued at the line's cost.
' Accounting parameters and currency data come from the shared ServiceProvider. Option Compare
' Text makes string comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

#Region "Proceso"

Public Class PrcContabilizacionAlbaranVenta
  Inherits Process(Of DataPrcContabilizacionAV, ResultContabilizacion)

  ''' <summary>
  ''' The task order matters: each task takes the previous task's output, so the AsientoCab array
  ''' built by PrepararDatosContabilizar is what the per-item child process iterates over.
  ''' </summary>
  Public Overrides Sub RegisterTasks()

    AddTask(Of DataPrcContabilizacionAV)(AddressOf ProcesoContabilizacion.DatosIniciales)
    AddTask(Of DataPrcContabilizacionAV, AsientoCab())(AddressOf PrepararDatosContabilizar)
    AddForEachTask(Of PrcCrearAsientoAlbaranVenta)()
    AddTask(Of Object, ResultContabilizacion)(AddressOf ProcesoContabilizacion.GetResultado)

  End Sub

  ''' <summary>
  ''' Builds one header per ledger exercise per distinct delivery line. With multiple accounting, an
  ''' unposted line yields two headers, NIIF first and then tributario, each holding the same row. A
  ''' line whose exercises are both cleared yields none.
  ''' </summary>
  <Task()> Public Shared Function PrepararDatosContabilizar(ByVal data As DataPrcContabilizacionAV, ByVal services As ServiceProvider) As AsientoCab()

    Dim oParam As ParametroContabilidad = services.GetService(Of ParametroContabilidad)()
    Dim dtLineasAlbaran As DataTable
    Dim fContabilizado As Nullable(Of enumContabilizado)
    Dim sFilter As Filter
    Dim linea As DataRow
    ' The requested IDs are copied into an Object array, which is the form passed to the
    ' InListFilterItem.
    Dim aIDLineaAlbaran(data.IDLineaAlbaran.Length - 1) As Object
    data.IDLineaAlbaran.CopyTo(aIDLineaAlbaran, 0)

    sFilter = New Filter
    sFilter.Add(New InListFilterItem("IDLineaAlbaran", aIDLineaAlbaran))
    ' Only lines with stock state 1 and invoice state 0 are considered for posting.
    sFilter.Add(New NumberFilterItem("EstadoStock", 1))
    'Si el asiento múltiple es opcional (AsientoMultipleObligatorio a FALSO) ...    
    'Validamos que sólo se traigan los pendientes de contabilizar o los contabilizados parcial y no porque de estos últimos podría haber pendientes
    If Not data.AsientoMultipleObligatorio Then
      sFilter.Add(New NumberFilterItem("Contabilizado", FilterOperator.LessOrEqual, 1))
    Else
      ' When a multiple entry is mandatory, only lines with Contabilizado 0 are accepted.
      sFilter.Add(New NumberFilterItem("Contabilizado", FilterOperator.Equal, 0))
    End If
    sFilter.Add(New NumberFilterItem("EstadoFactura", 0))
    dtLineasAlbaran = New DataEngine().Filter("vNegEnlaceContableMovimientosAV", sFilter)

    Dim aAsientos(-1) As AsientoCab

    'Cargar los albaranes
    Dim aLineasAlbaran As List(Of Object)
    ' The view can return several rows for one delivery line, so IDs are de-duplicated and each
    ' line is processed once.
    aLineasAlbaran = (From p As DataRow In dtLineasAlbaran.AsEnumerable Select p("IDLineaAlbaran")).Distinct().ToList()
    If aLineasAlbaran.Count > 0 Then
      For Each IDLineaAlbaran As Integer In aLineasAlbaran
        Dim lineas As List(Of DataRow)
        lineas = (From p As DataRow In dtLineasAlbaran.AsEnumerable Where p("IDLineaAlbaran") = IDLineaAlbaran Select p).ToList()
        If lineas.Count > 0 Then
          ' Only the first row found for a line is used; any further rows for the same ID are
          ' ignored.
          linea = lineas(0)

          Dim FechaFactura As Nullable(Of Date) = Nothing
          Dim tipoApunte As enumDiarioTipoApunte = enumDiarioTipoApunte.Albaran_de_Venta
          If linea("Contabilizado") <> enumContabilizado.No AndAlso fContabilizado.HasValue AndAlso (fContabilizado <> 0) Then
            tipoApunte = enumDiarioTipoApunte.Abono
            If linea("EstadoFactura") <> enumavlEstadoFactura.NO Then
              Dim dtFactura As DataTable = New DataEngine().Filter("vNegFechaFacturaModificacionAV", New NumberFilterItem("IDLineaAlbaran", linea("IDLineaAlbaran")))
              If dtFactura.Rows.Count > 0 Then
                FechaFactura = CType(dtFactura.Rows(0)!FechaFactura, Nullable(Of Date))
              End If
            End If
          End If
          ' A null delivery date falls back to today, and this date selects the exercise.
          Dim fechaAsiento As DateTime = CDate(Nz(linea("FechaAlbaran"), Today))

          'Coneguir los ejercicios NIIF y Tributario
          Dim IDEjercicio As String = String.Empty
          Dim IDEjercicioTributario As String = String.Empty
          ' The default exercise for the date may be either the tax one or the NIIF one; the
          ' branches below derive the other from it.
          Dim ejercicioInfo As EjercicioContableInfo = ProcessServer.ExecuteTask(Of DateTime, EjercicioContableInfo)(AddressOf EjercicioContable.PredeterminadoInfo, fechaAsiento, services)
          If ejercicioInfo.EjercicioTributario Then
            If oParam.ContabilidadMultiple Then
              ' Outside multiple accounting the tax exercise ID stays empty, so only a NIIF header
              ' can be produced.
              IDEjercicioTributario = ejercicioInfo.IDEjercicio
            End If

            'Buscar el registro de la contabilidad tributaria
            Dim dtEjercicios As DataTable = New EjercicioContable().Filter(New StringFilterItem("IDEjercicioTributario", ejercicioInfo.IDEjercicio), Nothing, Nothing)
            If dtEjercicios.Rows.Count > 0 Then
              IDEjercicio = CType(dtEjercicios.Rows(0)("IDEjercicio"), String)
            End If
          Else
            IDEjercicio = ejercicioInfo.IDEjercicio
            If oParam.ContabilidadMultiple Then
              IDEjercicioTributario = ejercicioInfo.IDEjercicioTributario
            End If
          End If

          If oParam.ContabilidadMultiple Then
            ' With multiple accounting, both IDs must be known before any header is built,
            ' otherwise an error is generated.
            If Length(IDEjercicio) = 0 OrElse Length(IDEjercicioTributario) = 0 Then ApplicationService.GenerateError("Deben existir tanto el Ejercicio NIIF como el Tributario. Revise sus datos.")
          End If

          If tipoApunte <> enumDiarioTipoApunte.Abono Then
            ' For non-credit lines, existing posting state removes the side already handled. Si
            ' clears the tax exercise and keeps NIIF, SoloTributaria clears NIIF and keeps tax,
            ' and Parcial clears both, so the line produces no header.
            If Length(linea("Contabilizado")) > 0 AndAlso (linea("Contabilizado") = enumContabilizado.Parcial OrElse linea("Contabilizado") = enumContabilizado.Si) Then
              IDEjercicioTributario = String.Empty
            End If
            If Length(linea("Contabilizado")) > 0 AndAlso (linea("Contabilizado") = enumContabilizado.Parcial OrElse linea("Contabilizado") = enumContabilizado.SoloTributaria) Then
              IDEjercicio = String.Empty
            End If
          End If

          Dim Coste As Double
          Coste = Nz(linea("Coste"), 0)

          If Length(IDEjercicio) > 0 Then

            ' The array grows by one slot for each header added, and the new header is written
            ' into that last slot.
            ReDim Preserve aAsientos(aAsientos.Length)
            aAsientos(aAsientos.Length - 1) = New AsientoCab(IDEjercicio, fechaAsiento, tipoApunte)

            Dim itemContbilizar As New ElementoContabilizar
            ' The item starts with the header's description, and the child tasks later append
            ' template text to it.
            itemContbilizar.DescApunte = aAsientos(aAsientos.Length - 1).DescApunte
            itemContbilizar.IDDocumento = CType(linea("IDLineaAlbaran"), Integer)
            itemContbilizar.NDocumento = CStr(linea("NAlbaran") & String.Empty)
            itemContbilizar.Row = linea
            aAsientos(aAsientos.Length - 1).Add(itemContbilizar)

          End If

          If Length(IDEjercicioTributario) > 0 Then

            ReDim Preserve aAsientos(aAsientos.Length)
            ' This second header reuses the same row and date under the tax exercise, so both
            ' ledgers receive identical source data.
            aAsientos(aAsientos.Length - 1) = New AsientoCab(IDEjercicioTributario, fechaAsiento, tipoApunte)

            Dim itemContbilizar As New ElementoContabilizar
            itemContbilizar.DescApunte = aAsientos(aAsientos.Length - 1).DescApunte
            itemContbilizar.IDDocumento = CType(linea("IDLineaAlbaran"), Integer)
            itemContbilizar.NDocumento = CStr(linea("NAlbaran") & String.Empty)
            itemContbilizar.Row = linea
            aAsientos(aAsientos.Length - 1).Add(itemContbilizar)

          End If
        End If
      Next

    End If

    ' Returns an empty array when no rows match the filter or every line had both exercises
    ' cleared.
    Return aAsientos

  End Function

End Class

Public Class PrcCrearAsientoAlbaranVenta
  Inherits Process(Of AsientoCab)

  ''' <summary>
  ''' Every item in the header receives a customer entry first and then a merchandise entry, both
  ''' valued from the same Coste; the debit or credit side of each comes from its template.
  ''' </summary>
  Public Overrides Sub RegisterTasks()
    AddTask(Of AsientoCab, DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.CrearDocumentoAsientoContable)
    AddTask(Of DocumentoAsientoContable)(AddressOf CuentaCliente)
    AddTask(Of DocumentoAsientoContable)(AddressOf CuentaMercancia)
    AddTask(Of DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.AñadirAResultado)
  End Sub

  ''' <summary>
  ''' Reads the CuentaMercancia template for delivery notes. If no template is returned, no
  ''' merchandise entries are created for this document.
  ''' </summary>
  <Task()> Public Shared Sub CuentaMercancia(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)

    Dim dataPlantilla As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaMercancia", "AlbaranVenta")
    Dim pInfo As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, dataPlantilla, services)
    If Not pInfo Is Nothing Then
      Dim mon As MonedaCache = services.GetService(Of MonedaCache)
      Dim moneda As MonedaInfo = mon.MonedaA
      For Each item As ElementoContabilizar In doc.AsientoCabecera.Items
        ' The row's merchandise account takes precedence, and the template account is used only
        ' when the row value is null.
        item.IDCContable = CStr(Nz(item.Row("CuentaMercancia"), pInfo.IDCContable))
        item.DescApunte = doc.AsientoCabecera.DescApunte
        ' The template text is appended to the header description, and placeholders in it are then
        ' replaced by SustituirCampoValorDescApunte.
        item.DescApunte += pInfo.DescApunte
        ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, item, services)
        Dim Coste As Double
        Coste = CDbl(Nz(item.Row("Coste"), 0))
        ' The cost is valued in currency A with that currency's rate; a null Coste counts as 0,
        ' and the row's CambioB overrides the currency's default B rate when present.
        Dim BaseIIAB As New Negocio.ValoresAyB(Coste, moneda.ID, moneda.CambioA, CDbl(Nz(item.Row("CambioB"), moneda.CambioB)))
        Dim impresulta As Negocio.fImporte = ProcessServer.ExecuteTask(Of Negocio.ValoresAyB, Negocio.fImporte)(AddressOf Negocio.NegocioGeneral.MantenimientoValoresImporteAyB, BaseIIAB, services)
        Dim obj As New Apunte(item)
        obj.ImporteApunteA = impresulta.ImporteA
        obj.ImporteApunteB = impresulta.ImporteB
        obj.DH = pInfo.DH

        Dim dataCrearApunte As New ProcesoContabilizacion.DataCrearApunteEnDocumento(doc, obj)
        ' The apunte is added to the document, and analytic lines are then derived from the chart
        ' of accounts using the same apunte data.
        ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, dataCrearApunte, services)
        ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearAnaliticaDesdePlanContable, dataCrearApunte, services)
      Next
    End If

  End Sub

  ''' <summary>
  ''' Mirrors CuentaMercancia, using the CuentaCliente template and row column. Both entries carry
  ''' the same converted cost, so for the asiento to balance their template DH values must differ.
  ''' </summary>
  <Task()> Public Shared Sub CuentaCliente(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)

    Dim dataPlantilla As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaCliente", "AlbaranVenta")
    Dim pInfo As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, dataPlantilla, services)
    If Not pInfo Is Nothing Then
      Dim mon As MonedaCache = services.GetService(Of MonedaCache)
      Dim moneda As MonedaInfo = mon.MonedaA
      For Each item As ElementoContabilizar In doc.AsientoCabecera.Items
        ' The row's customer account is used when present; otherwise the template's default
        ' account is used.
        item.IDCContable = CStr(Nz(item.Row("CuentaCliente"), pInfo.IDCContable))
        item.DescApunte = doc.AsientoCabecera.DescApunte
        item.DescApunte += pInfo.DescApunte
        ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, item, services)
        Dim Coste As Double
        Coste = CDbl(Nz(item.Row("Coste"), 0))
        ' Uses the same valuation as the merchandise entry; for example, a Coste of 100 yields the
        ' same A and B amounts on both entries.
        Dim BaseIIAB As New Negocio.ValoresAyB(Coste, moneda.ID, moneda.CambioA, CDbl(Nz(item.Row("CambioB"), moneda.CambioB)))
        Dim impresulta As Negocio.fImporte = ProcessServer.ExecuteTask(Of Negocio.ValoresAyB, Negocio.fImporte)(AddressOf Negocio.NegocioGeneral.MantenimientoValoresImporteAyB, BaseIIAB, services)
        Dim obj As New Apunte(item)
        obj.ImporteApunteA = impresulta.ImporteA
        obj.ImporteApunteB = impresulta.ImporteB
        obj.DH = pInfo.DH

        Dim dataCrearApunte As New ProcesoContabilizacion.DataCrearApunteEnDocumento(doc, obj)
        ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, dataCrearApunte, services)
        ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearAnaliticaDesdePlanContable, dataCrearApunte, services)

      Next
    End If

  End Sub

End Class
#End Region
