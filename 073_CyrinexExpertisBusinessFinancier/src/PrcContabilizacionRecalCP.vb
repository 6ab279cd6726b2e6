' Builds accounting entries that move payment amounts onto two fixed-asset accounts whose codes
' are read from each payment's link row. PrcContabilizacionRecalCP reads the simulated payments of
' the current process and turns each one into journal headers. A header can go to the run's
' exercise, to its tax exercise, or to both. PrcCrearAsientoRecalCP then runs once per header. It
' creates the document, posts one entry per item for each of the two accounts and adds the
' document to the result. Parameters, the exercise cache and the currency cache all come from the
' shared ServiceProvider.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.DAL


Public Class PrcContabilizacionRecalCP
    Inherits Process(Of DataPrcContabilizacion, ResultContabilizacion)

    ''' <summary>
    ''' Tasks run in this order, and each task's output feeds the next. The existence check can stop
    ''' the run before the per-header subprocess starts. The for-each task runs
    ''' PrcCrearAsientoRecalCP once for each AsientoCab returned by PrepararDatosContabilizar.
    ''' </summary>
    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcContabilizacion)(AddressOf ProcesoContabilizacion.DatosIniciales)
        Me.AddTask(Of DataPrcContabilizacion, AsientoCab())(AddressOf PrepararDatosContabilizar)
        Me.AddTask(Of AsientoCab())(AddressOf ProcesoContabilizacion.ValidarExistenDatosContabilizar)
        Me.AddForEachTask(Of PrcCrearAsientoRecalCP)()
        Me.AddTask(Of Object, ResultContabilizacion)(AddressOf ProcesoContabilizacion.GetResultado)
    End Sub

    ''' <summary>
    ''' Returns one single-item header per payment row and exercise. All headers for the run's
    ''' exercise come first, followed by those for the tax exercise.
    ''' </summary>
    <Task()> Public Shared Function PrepararDatosContabilizar(ByVal data As DataPrcContabilizacion, ByVal services As ServiceProvider) As AsientoCab()
        Dim filtro As New Filter
        Dim idejpost, idej As String
        Dim listaAsientos(), listaAsientosPosterioes() As AsientoCab
        Dim pcont As ParametroContabilizacion
        Dim cache As EntityInfoCache(Of EjercicioContableInfo)
        Dim objCache As EjercicioContableInfo

        filtro.Add(New GuidFilterItem("IDProcess", data.IDProcess))

        Dim dtpPP As DataTable
        ' The simulated payments belonging to this process are read from
        ' NegSimulacionContablePagoPer by IDProcess.
        dtpPP = New BE.DataEngine().Filter("NegSimulacionContablePagoPer", filtro)

        pcont = services.GetService(Of ParametroContabilizacion)()
        cache = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()

        ' With multiple accounting on, the second exercise is the tax exercise that the cache
        ' holds for the run's exercise. Otherwise idejpost is left unset.
        If pcont.ContabilidadMultiple Then
            objCache = cache.GetEntity(data.IDEjercicio)

            idejpost = objCache.IDEjercicioTributario
        End If

        idej = data.IDEjercicio

        listaAsientos = New AsientoCab() {}
        listaAsientosPosterioes = New AsientoCab() {}

        Dim dtpP_pp As DataTable
        For Each dr In dtpPP.Select
            ' Each payment's link row is looked up by its ID, and only the first row found is
            ' attached to the item. If none is found, Row stays unset and both posting tasks skip
            ' that item.
            dtpP_pp = New BE.DataEngine().Filter("vNegEnlaceContableRecalCP", New NumberFilterItem("ID", dr("ID")))

            ' These are per-row copies, so blanking one exercise for this row does not affect the
            ' next row.
            Dim idejFila As String = idej
            Dim idejpostFila As String = idejpost

            ' Each payment's status decides where it is posted when idejpost is set.
            ' NoContabilizado goes only to the run's exercise, and ParcialmenteContabilizado goes
            ' only to the tax exercise. Any other status goes to both.
            If dr("Contabilizado") = enumContabilizado.NoContabilizado Then
                idejpostFila = String.Empty
            End If
            If dr("Contabilizado") = enumContabilizado.ParcialmenteContabilizado Then
                idejFila = String.Empty
            End If

            If Length(idejFila) > 0 Then
                ' The array grows by one slot, and the new header is written at the last index.
                ReDim Preserve listaAsientos(listaAsientos.Length)
                listaAsientos(listaAsientos.Length - 1) = New AsientoCab(idejFila, data.FechaApunte, enumDiarioTipoApunte.Est_Apuntes)
                Dim eleconta As New ElementoContabilizar()
                eleconta.IDDocumento = dr("ID")
                If dtpP_pp.Rows.Count > 0 Then
                    eleconta.Row = dtpP_pp.Rows(0)
                End If
                listaAsientos(listaAsientos.Length - 1).Add(eleconta)
            End If

            If Length(idejpostFila) > 0 Then
                ReDim Preserve listaAsientosPosterioes(listaAsientosPosterioes.Length)
                listaAsientosPosterioes(listaAsientosPosterioes.Length - 1) = New AsientoCab(idejpostFila, data.FechaApunte, enumDiarioTipoApunte.Est_Apuntes)
                Dim eleconta As New ElementoContabilizar()
                eleconta.IDDocumento = dr("ID")
                If dtpP_pp.Rows.Count > 0 Then
                    eleconta.Row = dtpP_pp.Rows(0)
                End If
                listaAsientosPosterioes(listaAsientosPosterioes.Length - 1).Add(eleconta)
            End If
        Next

        ' Later-exercise headers are appended after the main ones, so every main-exercise header
        ' is processed before them.
        If Not listaAsientosPosterioes Is Nothing AndAlso listaAsientosPosterioes.Length > 0 Then
            For i As Integer = 0 To listaAsientosPosterioes.Length - 1
                ReDim Preserve listaAsientos(listaAsientos.Length)
                listaAsientos(listaAsientos.Length - 1) = listaAsientosPosterioes(i)
            Next
        End If

        Return listaAsientos
    End Function
End Class

Public Class PrcCrearAsientoRecalCP
    Inherits Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process(Of AsientoCab)

    ''' <summary>
    ''' Per header, the document must exist before entries are added to it, and it is added to the
    ''' result only after both entries are posted.
    ''' </summary>
    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of AsientoCab, DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.CrearDocumentoAsientoContable)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf TratarPagosRecalcularCP)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.AñadirAResultado)
    End Sub

    ''' <summary>
    ''' Each item gets the short-term entry first, then the long-term one.
    ''' </summary>
    <Task()> Public Shared Sub TratarPagosRecalcularCP(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        For Each Item As ElementoContabilizar In Doc.AsientoCabecera.Items
            ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf CuentaInmovilizadoCortoPlazo, Item, services)
            ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf CuentaInmovilizadoLargoPlazo, Item, services)
        Next
    End Sub

    ''' <summary>
    ''' Posts one entry to the account in the row's CCInmovilizadoCortoPlazo column. Nothing is
    ''' posted when there is no CuentaInmovilizadoCortoPlazo template under RecalculoCortoPlazo, or
    ''' when the item has no row.
    ''' </summary>
    <Task()> Public Shared Sub CuentaInmovilizadoCortoPlazo(ByVal item As ElementoContabilizar, ByVal services As ServiceProvider)
        Dim data As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaInmovilizadoCortoPlazo", "RecalculoCortoPlazo")
        Dim infoplantilla As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, data, services)

        If Not infoplantilla Is Nothing Then
            Dim cache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim monA As MonedaInfo = cache.MonedaA

            If Not item Is Nothing AndAlso Not item.Row Is Nothing Then

                ' A blank account code raises an error instead of posting an entry without an
                ' account.
                If Length(item.Row("CCInmovilizadoCortoPlazo")) > 0 Then
                    item.IDCContable = item.Row("CCInmovilizadoCortoPlazo")
                Else
                    ApplicationService.GenerateError("Debe rellenar la Cuenta de Inmovilizado a Corto Plazo.")
                End If

                item.DescApunte = infoplantilla.DescApunte
                ' The template description is set first, so the substitution has text to replace
                ' values in.
                ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, item, services)

                'obtenemos los saldos contables para compensarlos con los importes de los pagos
                Dim filtro As New Filter()
                filtro.Add(New StringFilterItem("IDCContable", item.IDCContable))

                Dim ImporteA As Double = 0
                Dim dtCSaldi As DataTable

                Dim objData As New DiarioContable.DataCuentaSaldo(item.IDEjercicio, filtro)
                ' Only the first row's SaldoA is used. With no balance rows, ImporteA stays 0.
                dtCSaldi = ProcessServer.ExecuteTask(Of DiarioContable.DataCuentaSaldo, DataTable)(AddressOf DiarioContable.CuentaSaldo, objData, services)

                If dtCSaldi.Rows.Count > 0 Then
                    ImporteA = dtCSaldi.Rows(0)("SaldoA")
                End If

                'obtenemos el importe de la cuenta financiera
                Dim Importe As ValoresAyB

                ' The amount is ImpCortoA plus the account balance, with a null ImpCortoA counted
                ' as 0. For example, an ImpCortoA of 1000 and a SaldoA of -400 give 600 in
                ' currency A, which is then converted with MonedaA's rates.
                Importe = New ValoresAyB(CDbl(Nz(item.Row("ImpCortoA"), 0)) + ImporteA, _
                                               monA.ID, _
                                               monA.CambioA, _
                                               monA.CambioB)

                Dim imp As fImporte
                imp = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, Importe, services)

                Dim Apte As New Apunte(item)
                ' The entry takes both converted amounts, and its DH comes from the template.
                Apte.ImporteApunteA = imp.ImporteA
                Apte.ImporteApunteB = imp.ImporteB
                Apte.DH = infoplantilla.DH

                ' The entry goes into the document created for this item's header.
                Dim DataAsiento As New ProcesoContabilizacion.DataCrearApunteEnDocumento(item.AsientoCabecera.Doc, Apte)
                ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, DataAsiento, services)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the short-term posting, but uses the CuentaInmovilizadoLargoPlazo template and the
    ''' CCInmovilizadoLargoPlazo account column. The template is still looked up under
    ''' RecalculoCortoPlazo.
    ''' </summary>
    <Task()> Public Shared Sub CuentaInmovilizadoLargoPlazo(ByVal item As ElementoContabilizar, ByVal services As ServiceProvider)
        Dim data As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaInmovilizadoLargoPlazo", "RecalculoCortoPlazo")
        Dim infoplantilla As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, data, services)

        If Not infoplantilla Is Nothing Then
            Dim cache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim monA As MonedaInfo = cache.MonedaA

            If Not item Is Nothing AndAlso Not item.Row Is Nothing Then

                ' A blank long-term account code raises an error here.
                If Length(item.Row("CCInmovilizadoLargoPlazo")) > 0 Then
                    item.IDCContable = item.Row("CCInmovilizadoLargoPlazo")
                Else
                    ApplicationService.GenerateError("Debe rellenar la Cuenta de Inmovilizado a Largo Plazo.")
                End If

                item.DescApunte = infoplantilla.DescApunte
                ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, item, services)

                'obtenemos los saldos contables para compensarlos con los importes de los pagos
                Dim filtro As New Filter()
                filtro.Add(New StringFilterItem("IDCContable", item.IDCContable))

                Dim ImporteA As Double = 0
                Dim dtCSaldi As DataTable

                Dim objData As New DiarioContable.DataCuentaSaldo(item.IDEjercicio, filtro)
                dtCSaldi = ProcessServer.ExecuteTask(Of DiarioContable.DataCuentaSaldo, DataTable)(AddressOf DiarioContable.CuentaSaldo, objData, services)

                If dtCSaldi.Rows.Count > 0 Then
                    ImporteA = dtCSaldi.Rows(0)("SaldoA")
                End If

                'obtenemos el importe de la cuenta financiera
                Dim Importe As ValoresAyB

                ' The amount is built from the same ImpCortoA column as the short-term entry, plus
                ' this account's own balance.
                Importe = New ValoresAyB(CDbl(Nz(item.Row("ImpCortoA"), 0)) + ImporteA, _
                                               monA.ID, _
                                               monA.CambioA, _
                                               monA.CambioB)

                Dim imp As fImporte
                imp = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, Importe, services)

                Dim Apte As New Apunte(item)
                Apte.ImporteApunteA = imp.ImporteA
                Apte.ImporteApunteB = imp.ImporteB
                ' DH is taken from the long-term template, so the two entries can sit on different
                ' sides when their templates differ.
                Apte.DH = infoplantilla.DH

                Dim DataAsiento As New ProcesoContabilizacion.DataCrearApunteEnDocumento(item.AsientoCabecera.Doc, Apte)
                ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, DataAsiento, services)
            End If
        End If

    End Sub
End Class
