' Builds journal entries for the orders listed in `IDOrden`. `PrcContabilizacionOFCierre` loads
' initial data and turns each row of `vNegEnlaceContableOFCierre` into one or two
' `AsientoCabOFCierre` headers, one per ledger exercise. It then runs `PrcCrearAsientoOFCierre`
' once per header. That process creates a document, adds a work-in-progress line and an income
' line using the header's `Importe`, and adds the document to the shared
' `ResultContabilizacionOFCierre` service. `GetResultado` adjusts the B amounts last and returns
' that shared result.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

''' <summary>
''' Información necesaria para contabilizar ENTREGA DE OFs
''' </summary>
<Serializable()> _
Public Class DataPrcContabilizacionOFCierre
    Inherits DataPrcContabilizacion

    ''' <summary>
    ''' Empty by default; the view filter turns it into an IN list, so an empty array yields no
    ''' headers.
    ''' </summary>
    Public IDOrden() As Integer = {}

    ''' <summary>
    ''' Does not set `FechaApunte`, yet `PrepararDatosContabilizar` derives both the exercise and
    ''' the entry date from it.
    ''' </summary>
    Public Sub New(ByVal IDOrden() As Integer)
        Me.IDOrden = IDOrden
    End Sub

    ''' <summary>
    ''' The simulation object supplies the order IDs and the posting date; the base constructor
    ''' copies the rest.
    ''' </summary>
    Public Sub New(ByVal data As DataSimulacionContableInfoOFCierre)
        MyBase.new(data)
        Me.IDOrden = data.IDOrden
        Me.FechaApunte = data.FechaApunte
    End Sub

End Class

<Serializable()> _
Public Class DataSimulacionContableInfoOFCierre
    Inherits DataSimulacionContableInfo

    Public IDOrden() As Integer = {}

    Public Sub New(ByVal TipoContabilizacion As enumTipoContabilizacion, ByVal IDOrden() As Integer)
        MyBase.new(TipoContabilizacion)
        Me.IDOrden = IDOrden
    End Sub

End Class

''' <summary>
''' Proceso que da contabilidad a los ajustes de consumos que se realizan en la entrega de los OF
''' </summary>
Public Class PrcContabilizacionOFCierre
    Inherits Process(Of DataPrcContabilizacionOFCierre, ResultContabilizacionOFCierre)

    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcContabilizacionOFCierre)(AddressOf ProcesoContabilizacion.DatosIniciales)
        ' The array returned here becomes the input of the for-each step on the next line.
        Me.AddTask(Of DataPrcContabilizacionOFCierre, AsientoCab())(AddressOf PrepararDatosContabilizar)

        ' Runs `PrcCrearAsientoOFCierre` once for each header in the array; an empty array runs it
        ' zero times.
        Me.AddForEachTask(Of PrcCrearAsientoOFCierre)()
        Me.AddTask(Of Object, ResultContabilizacionOFCierre)(AddressOf GetResultado)
    End Sub

    <Task()> Public Shared Function GetResultado(ByVal data As Object, ByVal services As ServiceProvider) As ResultContabilizacionOFCierre
        Dim AsientosContables As ResultContabilizacionOFCierre = services.GetService(Of ResultContabilizacionOFCierre)()

        ' Adjusts the B amounts in the shared services before the result held there is returned.
        ProcessServer.ExecuteTask(Of Object)(AddressOf ProcesoContabilizacion.AjustarImportesB, data, services)

        Return AsientosContables
    End Function

    <Task()> Public Shared Function PrepararDatosContabilizar(ByVal data As DataPrcContabilizacionOFCierre, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider) As AsientoCab()
        Dim AsientosContables As ResultContabilizacionOFCierre = services.GetService(Of ResultContabilizacionOFCierre)()

        Dim oParam As ParametroContabilidad = services.GetService(Of ParametroContabilidad)

        ' The default exercise for the posting date; it restricts the view rows to that exercise.
        Dim IDEjercicio As String = ProcessServer.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, data.FechaApunte, services)

        'Obtener datos de los asientos a realizar
        Dim aValue(data.IDOrden.Length - 1) As Object
        ' The order IDs are copied into an Object array for `InListFilterItem`; for example, IDs
        ' {5, 9} become a numeric IN list of two values.
        data.IDOrden.CopyTo(aValue, 0)
        Dim oFilDatosAsiento As New Filter
        oFilDatosAsiento.Add(New InListFilterItem("IDOrden", aValue, FilterType.Numeric))
        oFilDatosAsiento.Add("IDEjercicio", FilterOperator.Equal, IDEjercicio)

        Dim oBEData As New DataEngine
        Dim DatosAsientos As DataTable = oBEData.Filter("vNegEnlaceContableOFCierre", oFilDatosAsiento, Nothing, Nothing, False, False)

        ' Starts empty and grows by one slot per header; with no view rows, the method returns an
        ' empty array.
        Dim Asientos(-1) As AsientoCabOFCierre

        Dim FechaAsiento As Date = data.FechaApunte
        Dim TipoApunte As enumDiarioTipoApunte = enumDiarioTipoApunte.ElaboracionDeProductos

        'Crear Cabeceras de Asiento: Producto Terminado / Producto en Curso
        Dim oEjer As New EjercicioContable
        ' Computed the same way as `IDEjercicio`, but the multiple-accounting branch below may
        ' replace it.
        Dim strIDEjercicio As String = ProcessServer.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, FechaAsiento, services)
        Dim strIDEjercicioTrib As String = Nothing
        ' For example, if default exercise X is not flagged as tax, then Trib becomes X's
        ' `IDEjercicioTributario`. If X is flagged, then Trib becomes X, and the NIIF exercise
        ' becomes the exercise whose `IDEjercicioTributario` is X.
        If oParam.ContabilidadMultiple Then
            Dim dtEjeTipoCta As DataTable = oEjer.SelOnPrimaryKey(strIDEjercicio)
            If dtEjeTipoCta.Rows.Count > 0 Then
                If Not Nz(dtEjeTipoCta.Rows(0).Item("EjercicioTributario"), False) Then
                    ' Appending `String.Empty` turns a null ID into an empty string, which means
                    ' no tax header is created below.
                    strIDEjercicioTrib = dtEjeTipoCta.Rows(0).Item("IDEjercicioTributario") & String.Empty
                Else
                    strIDEjercicioTrib = strIDEjercicio
                    Dim dt As DataTable = oEjer.Filter(New StringFilterItem("IDEjercicioTributario", strIDEjercicio), Nothing, Nothing)
                    ' If no exercise points to it, `strIDEjercicio` keeps the tax ID, so both
                    ' headers below use the same exercise.
                    If dt.Rows.Count > 0 Then
                        strIDEjercicio = dt.Rows(0).Item("IDEjercicio")
                    End If
                End If
            End If
        End If

        For Each DatoAsiento As DataRow In DatosAsientos.Rows
            ' Both amounts take the row's `ImpApunteA`; each one stays 0 when its exercise ID is
            ' empty.
            Dim ImporteNIIF, ImporteTrib As Double
            ImporteNIIF = 0
            ImporteTrib = 0
            If Length(strIDEjercicio) > 0 Then
                ImporteNIIF = CType(DatoAsiento!ImpApunteA, Double)
            End If
            If Length(strIDEjercicioTrib) > 0 Then
                ImporteTrib = CType(DatoAsiento!ImpApunteA, Double)
            End If

            'Cabecera para OF Terminado
            Dim elemCtblar As ElementoContabilizar
            ' A header is created only when its exercise is known; with multiple accounting, 3
            ' view rows give 6 headers.
            If Length(strIDEjercicio) > 0 Then
                ' `ReDim Preserve` copies the array into one that is one slot longer, and the new
                ' header goes in the last slot.
                ReDim Preserve Asientos(Asientos.Length)
                Asientos(Asientos.Length - 1) = _
                    New AsientoCabOFCierre(strIDEjercicio, FechaAsiento, TipoApunte, ImporteNIIF)

                elemCtblar = New ElementoContabilizar
                ' Copied from the new header; `PrcCrearAsientoOFCierre` later rebuilds this
                ' description from the header and its template.
                elemCtblar.DescApunte = Asientos(Asientos.Length - 1).DescApunte
                elemCtblar.IDDocumento = CType(DatoAsiento.Item("IDOrden"), Integer)
                elemCtblar.NDocumento = DatoAsiento.Item("NOrden") & String.Empty
                elemCtblar.IDCContable = DatoAsiento.Item("Cuenta") & String.Empty
                ' The source view row stays attached to the element.
                elemCtblar.Row = DatoAsiento
                Asientos(Asientos.Length - 1).Add(elemCtblar)
            End If

            ' Builds the same element as above, but for the tax exercise with `ImporteTrib`.
            If Length(strIDEjercicioTrib) > 0 Then
                ReDim Preserve Asientos(Asientos.Length)
                Asientos(Asientos.Length - 1) = _
                    New AsientoCabOFCierre(strIDEjercicioTrib, FechaAsiento, TipoApunte, ImporteTrib)

                elemCtblar = New ElementoContabilizar
                elemCtblar.DescApunte = Asientos(Asientos.Length - 1).DescApunte
                elemCtblar.IDDocumento = CType(DatoAsiento.Item("IDOrden"), Integer)
                elemCtblar.NDocumento = DatoAsiento.Item("NOrden") & String.Empty
                elemCtblar.IDCContable = DatoAsiento.Item("Cuenta") & String.Empty
                elemCtblar.Row = DatoAsiento
                Asientos(Asientos.Length - 1).Add(elemCtblar)
            End If

        Next

        Return Asientos

    End Function

End Class

Public Class PrcCrearAsientoOFCierre
    Inherits Process(Of AsientoCab)

    Public Overrides Sub RegisterTasks()
        ' The document built from the header feeds the next three tasks in order: work-in-progress
        ' line, income line, then adding it to the result.
        Me.AddTask(Of AsientoCab, DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.CrearDocumentoAsientoContable)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf CuentaProductoEnCurso)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf CuentaIngresos)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.AñadirAResultado)
    End Sub

    <Task()> Public Shared Sub CuentaProductoEnCurso(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        ' Headers from `PrepararDatosContabilizar` always have the `ElaboracionDeProductos` type,
        ' so this guard only skips other header types.
        If doc.AsientoCabecera.IDTipoApunte <> enumDiarioTipoApunte.ElaboracionDeProductos Then Exit Sub

        Dim oParam As ParametroStocks = services.GetService(Of ParametroStocks)()
        ' `Nz` below prefers this stock parameter account; the template's account is used only
        ' when the parameter is null.
        Dim strCContProdEnCurso As String = oParam.CContableProductoEnCurso

        Dim dInfoPlant As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaProductoEnCurso", "OFCierre")
        Dim oApPlantData As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, dInfoPlant, services)
        ' Without a template, this step adds no line and the document goes on to `CuentaIngresos`.
        If oApPlantData Is Nothing Then Exit Sub

        Dim oMonCache As MonedaCache = services.GetService(Of MonedaCache)()
        Dim oMoneda As MonedaInfo = oMonCache.MonedaA

        ' The implicit cast makes this step work only with `AsientoCabOFCierre` headers; another
        ' `AsientoCab` type throws at runtime.
        Dim AsCerrado As AsientoCabOFCierre = doc.AsientoCabecera
        ' Each element under the header is posted for the full header `Importe`; headers built
        ' above hold one element each.
        For Each elemAsiento As ElementoContabilizar In doc.AsientoCabecera.Items
            elemAsiento.IDCContable = Nz(strCContProdEnCurso, oApPlantData.IDCContable)
            elemAsiento.DescApunte = doc.AsientoCabecera.DescApunte
            ' The description is the header's text followed by the template's text, and then
            ' placeholders are substituted.
            elemAsiento.DescApunte += oApPlantData.DescApunte
            ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, elemAsiento, services)

            Dim fImporte As fImporte
            Dim fImp As Double = AsCerrado.Importe
            Dim ValoresImporte As New ValoresAyB(fImp, oMoneda.ID, oMoneda.CambioA, oMoneda.CambioB)
            ' Derives the A and B amounts from `Importe` using the A currency's ID and its two
            ' exchange rates.
            fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, ValoresImporte, services)

            'Creamos el apunte:
            Dim oApunte As New Apunte(elemAsiento)
            oApunte.ImporteApunteA = fImporte.ImporteA
            oApunte.ImporteApunteB = fImporte.ImporteB
            ' The debit or credit side comes from the template, so the two templates decide how
            ' the lines balance.
            oApunte.DH = oApPlantData.DH

            ' A zero A amount adds no line, for example when the header's `Importe` is 0.
            If oApunte.ImporteApunteA <> 0 Then
                Dim dtCrearApunte As New ProcesoContabilizacion.DataCrearApunteEnDocumento(doc, oApunte)
                ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, dtCrearApunte, services)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Mirrors `CuentaProductoEnCurso` with the income account and template, and also creates
    ''' analytic entries for each line it adds.
    ''' </summary>
    <Task()> Public Shared Sub CuentaIngresos(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        If doc.AsientoCabecera.IDTipoApunte <> enumDiarioTipoApunte.ElaboracionDeProductos Then Exit Sub

        Dim oParam As ParametroStocks = services.GetService(Of ParametroStocks)()
        Dim strCContIngresos As String = oParam.CContableIngresos

        Dim dInfoPlant As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaIngresos", "OFCierre")
        Dim oApPlantData As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, dInfoPlant, services)
        If oApPlantData Is Nothing Then Exit Sub

        Dim oMonCache As MonedaCache = services.GetService(Of MonedaCache)()
        Dim oMoneda As MonedaInfo = oMonCache.MonedaA

        Dim AsCerrado As AsientoCabOFCierre = doc.AsientoCabecera
        For Each elemAsiento As ElementoContabilizar In doc.AsientoCabecera.Items
            ' The stock parameter's income account wins over the template's account unless it is
            ' null.
            elemAsiento.IDCContable = Nz(strCContIngresos, oApPlantData.IDCContable)
            elemAsiento.DescApunte = doc.AsientoCabecera.DescApunte
            elemAsiento.DescApunte += oApPlantData.DescApunte
            ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, elemAsiento, services)

            Dim fImporte As fImporte
            Dim fImp As Double = AsCerrado.Importe
            Dim ValoresImporte As New ValoresAyB(fImp, oMoneda.ID, oMoneda.CambioA, oMoneda.CambioB)
            fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, ValoresImporte, services)

            'Creamos el apunte:
            Dim oApunte As New Apunte(elemAsiento)
            oApunte.ImporteApunteA = fImporte.ImporteA
            oApunte.ImporteApunteB = fImporte.ImporteB
            oApunte.DH = oApPlantData.DH

            If oApunte.ImporteApunteA <> 0 Then
                Dim dtCrearApunte As New ProcesoContabilizacion.DataCrearApunteEnDocumento(doc, oApunte)
                ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, dtCrearApunte, services)
                ' Analytic entries are created only for income lines, from the chart of accounts
                ' and the line just added.
                ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearAnaliticaDesdePlanContable, dtCrearApunte, services)
            End If
        Next
    End Sub

End Class

''' <summary>
''' Valor que devuelve la contabilización.
''' </summary>
<Serializable()> _
Public Class ResultContabilizacionOFCierre
    Inherits ResultContabilizacion


End Class
