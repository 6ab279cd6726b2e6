' Posts automatic collection entries, writes their effect back to the collections, and builds the
' entry headers for automatic advance collections. PrcAddApuntesCobroAuto runs its preparation
' task, then the PrcAddApuntes sub-process, then TratarElementosContabilizadosCorrectamente. That
' task takes the first correctly posted entry, updates its Cobro rows through
' ActualizarCobrosLiquidacionRemesa, removes the entry from the generated set and commits.
' PrcContabilizacionCobroAutoAnticipado reads simulated advance rows, groups them into headers for
' the accounting and tax exercises, and returns them as one array. Option Compare Text makes the
' late-bound string comparisons below case-insensitive.
Option Compare Text


Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum

Partial Public Class PrcAddApuntesCobroAuto
    Inherits Process(Of DataPrcAddApuntesSituacion, DataResultadoAddApuntes)

#Region " RegisterTasks "

    ''' <summary>
    ''' Carries one posted entry's distinct collection IDs, with the exercise and entry date taken
    ''' from its first entry line.
    ''' </summary>
    <Serializable()> _
    Public Class DataActualizarCobrosLiquidacionRemesa
        Public IDCobros() As Integer
        Public IDEjercicio As String
        Public FechaApunte As Date
        Public Sub New(ByVal IDCobros() As Integer, ByVal IDEjercicio As String, ByVal FechaApunte As Date)
            Me.IDCobros = IDCobros
            Me.IDEjercicio = IDEjercicio
            Me.FechaApunte = FechaApunte
        End Sub
    End Class

    ''' <summary>
    ''' Tasks run in the order added, so the post-processing and the final result step both come
    ''' after the PrcAddApuntes sub-process.
    ''' </summary>
    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcAddApuntesSituacionLiquidacion)(AddressOf PrepararInformacionProceso)
        Me.AddProcess(Of PrcAddApuntes)()
        Me.AddTask(Of DataResultadoAddApuntes)(AddressOf TratarElementosContabilizadosCorrectamente)
        Me.AddTask(Of Object, DataResultadoAddApuntes)(AddressOf ProcesoAddApuntes.GetResultadoAddApuntes)
    End Sub

#End Region

    ''' <summary>
    ''' Matches each correctly posted entry state to its lines in data by exercise and entry number,
    ''' then updates the collections behind those lines.
    ''' </summary>
    <Task()> Public Shared Sub TratarElementosContabilizadosCorrectamente(ByVal data As DataResultadoAddApuntes, ByVal services As ServiceProvider)

        Dim resProceso As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()

        ' With no states nothing is updated or committed.
        If Not resProceso.Estados Is Nothing Then
            For Each estado As DataAsientoEstado In resProceso.Estados.Items().Values()
                If estado.Estado = enumPrcContabilizacion.Correcto Then
                    ' Lines with a null exercise or entry number are excluded first, so DBNull is
                    ' never compared. The match reads data.Asientos, while the later removal works
                    ' on the service result's Asientos.
                    Dim rowsApuntes As List(Of DataRow) = data.Asientos.Apuntes.AsEnumerable().Where(Function(c) Not c.IsNull("IDEjercicio") AndAlso Not c.IsNull("NAsiento") AndAlso c("IDEjercicio") = estado.IDEjercicio AndAlso c("NAsiento") = estado.NAsiento).ToList()
                    If rowsApuntes.Any Then
                        ' Distinct means a collection that appears on several lines of the entry
                        ' is updated once; lines without IDDocumento are ignored.
                        Dim idDocumentos() As Integer = rowsApuntes.Where(Function(c) Not c.IsNull("IDDocumento")).Select(Function(c) CInt(c("IDDocumento"))).Distinct.ToArray()
                        ' Every collection of the entry gets the exercise and date of the first
                        ' matching line.
                        Dim infoActualizarCobros As New DataActualizarCobrosLiquidacionRemesa(idDocumentos, CStr(rowsApuntes(0)("IDEjercicio")), CDate(rowsApuntes(0)("FechaApunte")))
                        ProcessServer.ExecuteTask(Of DataActualizarCobrosLiquidacionRemesa)(AddressOf ActualizarCobrosLiquidacionRemesa, infoActualizarCobros, services)
                        Dim info As New ProcesoAddApuntes.DataEliminarAsientosGenerados(CStr(rowsApuntes(0)("IDEjercicio")), estado.NAsiento, resProceso.Asientos)
                        ProcessServer.ExecuteTask(Of ProcesoAddApuntes.DataEliminarAsientosGenerados)(AddressOf ProcesoAddApuntes.EliminarAsientosGenerados, info, services)
                        ' The commit comes after both the collection update and the removal. Exit
                        ' For then ends the loop, so one call handles at most one entry: with
                        ' states A (correct, no lines), B and C (both correct, with lines), only B
                        ' is processed.
                        ProcessServer.ExecuteTask(Of Boolean)(AddressOf Comunes.CommitTransaction, True, services)
                        Exit For
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Loads the given collections and, for each row, sets either the advance-cancellation state or
    ''' the liquidation state, then saves every row in one update package.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarCobrosLiquidacionRemesa(ByVal data As DataActualizarCobrosLiquidacionRemesa, ByVal services As ServiceProvider)
        ' An Integer array cannot be used as an Object array, so the IDs are copied into one for
        ' the IN-list filter. An empty input gives a zero-length array.
        Dim IDCobros(data.IDCobros.Length - 1) As Object
        data.IDCobros.CopyTo(IDCobros, 0)
        Dim info As ProcessInfoContabilizacion = services.GetService(Of ProcessInfoContabilizacion)()
        Dim infoRemesa As ProcessInfoRemesa = services.GetService(Of ProcessInfoRemesa)()
        Dim fil As New Filter
        fil.Add(New InListFilterItem("IDCobro", IDCobros, FilterType.Numeric))
        Dim dtCobros As DataTable
        ' Maps IDRemesa to whether that remittance is of negotiation type 1, so each remittance is
        ' queried at most once per call.
        Dim remesasContabilizadas As New Hashtable
        Dim bCobros As New Negocio.Cobro

        dtCobros = bCobros.Filter(fil, Nothing, Nothing)
        For Each row As DataRow In dtCobros.Rows

            ' Advance collections take this branch; all others take the liquidation branch below.
            If infoRemesa.Anticipo Then
                If info.NuevaSituacion = enumCobroSituacion.Pendiente OrElse info.NuevaSituacion = enumCobroSituacion.Exento Then
                    ' For a new situation of Pendiente or Exento, Si stays as it is and any other
                    ' value becomes No.
                    If row("Contabilizado") = enumCobroContabilizado.Si Then
                        row("Contabilizado") = enumCobroContabilizado.Si
                    Else
                        row("Contabilizado") = enumCobroContabilizado.No
                    End If
                End If

                ' The cancellation date and reference are written to every advance row, whatever
                ' the validation below returns.
                row("FechaCancelacionAnticipo") = infoRemesa.FechaCancelacion
                row("ReferenciaCancelacionAnticipo") = infoRemesa.ReferenciaCancelacion

                Dim estadoContabilizado As enumContabilizado
                Dim ValidarEstadoCabecera As New Comunes.DataValidarEstado(row("IDCobro"), enumDiarioTipoApunte.CobroAnticipado)
                estadoContabilizado = CType(ProcessServer.ExecuteTask(Of Comunes.DataValidarEstado, Integer)(AddressOf Comunes.ValidarEstado, ValidarEstadoCabecera, services), enumContabilizado)
                ' Only when the advance entry validates as Si is the advance marked cancelled and
                ' the new situation applied.
                If estadoContabilizado = enumContabilizado.Si Then
                    row("EstadoAnticipo") = enumEstadoAnticipo.Cancelado
                    row("Situacion") = info.NuevaSituacion
                End If
            Else
                ' VB locals declared in a loop without an initializer keep their value between
                ' iterations. For a remittance already in the cache, this flag is read from
                ' the cache.
                Dim remesaEsBanco As Boolean = False
                ' The first time a remittance is seen it is queried and cached. Later rows with
                ' the same remittance read the cached flag, and a row without a remittance keeps
                ' False.
                If Length(row("IDRemesa")) > 0 AndAlso Not remesasContabilizadas.ContainsKey(row("IDRemesa")) Then
                    Dim cr As New Filter
                    cr.Add(New NumberFilterItem("IDRemesa", row("IDRemesa")))
                    cr.Add(New NumberFilterItem("IDTipoNegociacion", 1)) 'Si existe en Banco = 1 (Efectos Descontados)
                    Dim dtRemesa As DataTable = New Remesa().Filter(cr, Nothing, Nothing)
                    remesaEsBanco = (dtRemesa.Rows.Count > 0)
                    remesasContabilizadas(row("IDRemesa")) = remesaEsBanco
                ElseIf Length(row("IDRemesa")) > 0 Then
                    remesaEsBanco = CBool(remesasContabilizadas(row("IDRemesa")))
                End If

                Dim ValidarEstadoSaldoCobro As New Comunes.DataValidarEstado(row("IDCobro"), enumDiarioTipoApunte.CobroLiquidacion)
                ' Liquidado receives the validation result of the liquidation entry for this
                ' collection, and the situation check further down depends on it.
                row("Liquidado") = ProcessServer.ExecuteTask(Of Comunes.DataValidarEstado, Integer)(AddressOf Comunes.ValidarEstado, ValidarEstadoSaldoCobro, services)
                ' The collection date moves to the entry date only when both the remittance-type
                ' task returns True and this remittance is of type 1. The task is run once per row
                ' with Nothing as its data.
                If ProcessServer.ExecuteTask(Of DocumentoAsientoContable, Boolean)(AddressOf ProcesoContabilizacion.TipoRemesaBancoAEfectosDescontados, Nothing, services) AndAlso remesaEsBanco Then
                    row("FechaCobro") = data.FechaApunte
                    ' FechaCobro is set first because both following tasks read it from the same
                    ' row through the accessor.
                    ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Cobro.ActualizarFechaParaDeclaracionFactura, New DataRowPropertyAccessor(row), services)
                    ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Pago.ActualizarFechaPagoDesdeCobro, New DataRowPropertyAccessor(row), services)
                End If
                row("IDEjercicio") = data.IDEjercicio
                ' The exercise and posting date are written to every non-advance row, liquidated
                ' or not.
                row("FechaContabilizacion") = Today
                If row("Liquidado") = enumContabilizado.Si Then
                    row("Situacion") = info.NuevaSituacion
                End If
            End If
        Next
        ' Rows are saved only after the loop; an exception inside the loop stops the call before
        ' anything is saved here.
        BusinessHelper.UpdatePackage(New UpdatePackage(dtCobros))
    End Sub

End Class


#Region " Contabilitzacion Cobro Automatico Anticipado "

''' <summary>
''' Builds entry headers for automatic advance collections and hands them on to
''' PrcCrearAsientoCobroAutoAnticipado.
''' </summary>
Public Class PrcContabilizacionCobroAutoAnticipado
    Inherits Process(Of DataPrcContabilizacionCobroAutomatico)

    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcContabilizacionCobroAutomatico, AsientoCab())(AddressOf PrepararDatosContabilizar)
        Me.AddForEachTask(Of PrcCrearAsientoCobroAutoAnticipado)()
    End Sub

    ''' <summary>
    ''' Returns the accounting-exercise headers followed by the tax-exercise headers. Each header
    ''' collects elements for the rows that share its exercise and, when grouping, its remittance.
    ''' </summary>
    <Task()> Public Shared Function PrepararDatosContabilizar(ByVal data As DataPrcContabilizacionCobroAutomatico, ByVal services As ServiceProvider) As AsientoCab()

        Dim fltAnticipos As New Filter
        fltAnticipos.Add(New GuidFilterItem("IDProcess", data.IDProcess))
        fltAnticipos.Add(New InListFilterItem("IDDocumento", data.IDsContabilizar, FilterType.Numeric))
        ' Only rows of negotiation type 2 are read.
        fltAnticipos.Add(New NumberFilterItem("IDTipoNegociacion", 2))
        Dim dtAnticipos As DataTable = New DataEngine().Filter("SimulacionContableCobroAutomaticoAnticipo", fltAnticipos, Nothing, Nothing, False, False)

        ' AplicarPagos collects headers for the accounting exercise and AplicarCobros collects
        ' headers for the tax exercise.
        Dim AplicarPagos As AsientoCabDatosBanco() = {} : Dim AplicarCobros As AsientoCabDatosBanco() = {}
        If dtAnticipos.Rows.Count > 0 Then
            Dim ParamConta As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()
            Dim cachedBanco As EntityInfoCache(Of BancoPropioInfo) = services.GetService(Of EntityInfoCache(Of BancoPropioInfo))()
            Dim ordBanco As String
            ' IDRemesaAnticipo as the second sort key keeps the rows of one remittance next to
            ' each other, which the grouping test relies on. If neither flag is set, no sort order
            ' is given.
            If data.EnFechaVencimiento Then
                ordBanco = "FechaVencimiento, IDRemesaAnticipo"
            ElseIf data.EnFechaNegociacion Then
                ordBanco = "FechaNegociacion, IDRemesaAnticipo"
            End If

            Dim drFiltered() As DataRow = dtAnticipos.Select("", ordBanco)
            ' The locals below have no initializers, so each keeps its value from the previous
            ' row. The "Anterior" variables, the cached exercises and the bank account rely on
            ' this.
            For Each r As DataRow In drFiltered
                Dim AplicarSerieRemesa As String
                Dim AplicarBancoRemesa As String
                Dim IDRemesaAnticipo As String : Dim IDRemesaAnticipoAnterior As String
                Dim cn As String : Dim cnAnterior As String
                Dim desBanco As String
                Dim importeAgrupado As Double
                Dim fechaCancelacionAnticipoAnterior As Date : Dim fechaCancelacionAnticipo As Date
                Dim ejercicioBancoRemesa As String
                Dim ejercicioAnterior As String
                Dim ejercicioContableFecha As String : Dim ejercicioTributarioFecha As String

                IDRemesaAnticipo = CStr(r("IDRemesaAnticipo"))
                ' If FechaCancelacion is unset, both dates stay at the Date default, so the lookup
                ' block never runs and the exercise variables are never assigned.
                If Not data.FechaCancelacion = Nothing Then fechaCancelacionAnticipo = data.FechaCancelacion
                ' Exercises are looked up only when the cancellation date differs from the
                ' previous row's date and are cached below. With one date for the whole call, the
                ' lookup runs once.
                If Not fechaCancelacionAnticipo = fechaCancelacionAnticipoAnterior Then
                    AplicarSerieRemesa = ProcessServer.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, fechaCancelacionAnticipo, services)
                    Dim _EjercicioContablCache As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
                    ' With multiple accounting, the tax exercise comes from the cached accounting
                    ' exercise. If that exercise is flagged as tributary, ejercicioBancoRemesa
                    ' takes the accounting exercise that points to it.
                    If ParamConta.ContabilidadMultiple Then
                        With _EjercicioContablCache.GetEntity(AplicarSerieRemesa)
                            AplicarBancoRemesa = .IDEjercicioTributario
                            If Length(AplicarSerieRemesa) > 0 AndAlso .EjercicioTributario Then
                                Dim dt As DataTable = New EjercicioContable().Filter(New StringFilterItem("IDEjercicioTributario", AplicarSerieRemesa), Nothing, Nothing)
                                If dt.Rows.Count > 0 Then ejercicioBancoRemesa = CStr(dt.Rows(0)("IDEjercicio"))
                            End If
                        End With
                    End If
                    ejercicioContableFecha = AplicarSerieRemesa
                    ejercicioTributarioFecha = AplicarBancoRemesa
                    fechaCancelacionAnticipoAnterior = fechaCancelacionAnticipo
                End If
                ' Both values are restored from the cache on every row because the checks below
                ' may blank them for the previous row.
                AplicarSerieRemesa = ejercicioContableFecha
                AplicarBancoRemesa = ejercicioTributarioFecha

                'Miramos si es el mismo banco que hemos trabajado antes.
                'Para el caso que es el mismo banco de antes calculamos el importe que suma el banco.
                Dim estadoContabilizado As enumContabilizado
                Dim ValidarEstadoCabecera As New Comunes.DataValidarEstado(r("IDDocumento"), enumDiarioTipoApunte.CobroAnticipado)
                estadoContabilizado = ProcessServer.ExecuteTask(Of Comunes.DataValidarEstado, Integer)(AddressOf Comunes.ValidarEstado, ValidarEstadoCabecera, services)
                ' A side that is already posted is blanked, so the row only produces elements for
                ' the side still pending.
                If estadoContabilizado = enumContabilizado.ContabilizadoTributario Then
                    AplicarBancoRemesa = String.Empty
                End If
                If estadoContabilizado = enumContabilizado.ContabilizadoContable Then
                    AplicarSerieRemesa = String.Empty
                End If
                ' A new header is opened for every row when not grouping. When grouping, a header
                ' is opened when the exercise or the remittance changes. Example: remittances 5,
                ' 5, 6 in one exercise give two headers, with both rows of remittance 5 in the
                ' first.
                If (Not data.AgruparBanco) OrElse (data.AgruparBanco AndAlso (AplicarSerieRemesa <> ejercicioAnterior)) OrElse _
               (data.AgruparBanco AndAlso Length(AplicarSerieRemesa) = 0 AndAlso Length(AplicarBancoRemesa) > 0 AndAlso AplicarBancoRemesa <> ejercicioAnterior) OrElse _
               (data.AgruparBanco AndAlso IDRemesaAnticipo <> IDRemesaAnticipoAnterior) Then
                    If Length(AplicarSerieRemesa) > 0 Then
                        ReDim Preserve AplicarPagos(AplicarPagos.Length)
                        AplicarPagos(AplicarPagos.Length - 1) = New AsientoCabDatosBanco(AplicarSerieRemesa, fechaCancelacionAnticipo, enumDiarioTipoApunte.CobroAnticipado, data.AgruparBanco)
                    End If
                    If Length(AplicarBancoRemesa) > 0 Then
                        ReDim Preserve AplicarCobros(AplicarCobros.Length)
                        AplicarCobros(AplicarCobros.Length - 1) = New AsientoCabDatosBanco(AplicarBancoRemesa, fechaCancelacionAnticipo, enumDiarioTipoApunte.CobroAnticipado, data.AgruparBanco)
                    End If
                    If data.AgruparBanco Then
                        ' The grouped amount is the sum of ImporteRemesaAnticipoA over all rows of
                        ' this remittance, with a null sum read as 0.
                        importeAgrupado = CDbl(Nz(dtAnticipos.Compute("SUM(ImporteRemesaAnticipoA)", "IDRemesaAnticipo =" & r("IDRemesaAnticipo")), 0))
                    End If
                End If
                ' The next row compares against the accounting exercise, or against the linked
                ' accounting exercise when only the tax side applies.
                If Length(AplicarSerieRemesa) > 0 Then
                    ejercicioAnterior = AplicarSerieRemesa
                ElseIf Length(AplicarBancoRemesa) > 0 Then
                    ejercicioAnterior = ejercicioBancoRemesa
                End If
                IDRemesaAnticipoAnterior = IDRemesaAnticipo
                ' A row without a bank, or with one not found in the cache, keeps the account and
                ' description of the previous row.
                If Length(r("IDBancoPropio")) > 0 Then
                    'Buscamos ahora la cuenta del banco para el asiento
                    Dim bancoPropioInfo As BancoPropioInfo = cachedBanco.GetEntity(r("IDBancoPropio"))
                    If Length(bancoPropioInfo.IDBancoPropio) > 0 Then
                        cn = bancoPropioInfo.CContable
                        cnAnterior = bancoPropioInfo.IDCContableAnticipo
                        desBanco = bancoPropioInfo.DescBancoPropio
                    End If
                End If
                ' Bank fields are overwritten by each row added, so a grouped header ends with the
                ' values of its last row.
                If Length(AplicarSerieRemesa) > 0 Then
                    AplicarPagos(AplicarPagos.Length - 1).IDCContableBanco = cn
                    AplicarPagos(AplicarPagos.Length - 1).IDCContableAnticipoBanco = cnAnterior
                    AplicarPagos(AplicarPagos.Length - 1).DescBanco = desBanco
                    AplicarPagos(AplicarPagos.Length - 1).DescApunte = data.DescApunte
                    If data.AgruparBanco Then AplicarPagos(AplicarPagos.Length - 1).ImporteBanco = importeAgrupado
                    Dim ePagos As New ElementoContabilizar
                    ePagos.IDDocumento = r("IDDocumento")
                    ' Concatenating with String.Empty turns a null NFactura into an empty string.
                    ePagos.NDocumento = CStr(r("NFactura") & String.Empty)
                    ePagos.IDCContable = cn
                    ePagos.Row = r
                    AplicarPagos(AplicarPagos.Length - 1).Add(ePagos)
                End If
                If Length(AplicarBancoRemesa) > 0 Then
                    AplicarCobros(AplicarCobros.Length - 1).IDCContableBanco = cn
                    AplicarCobros(AplicarCobros.Length - 1).IDCContableAnticipoBanco = cnAnterior
                    AplicarCobros(AplicarCobros.Length - 1).DescBanco = desBanco
                    AplicarCobros(AplicarCobros.Length - 1).DescApunte = data.DescApunte
                    If data.AgruparBanco Then AplicarCobros(AplicarCobros.Length - 1).ImporteBanco = importeAgrupado

                    Dim eCobros As New ElementoContabilizar
                    eCobros.IDDocumento = r("IDDocumento")
                    eCobros.NDocumento = CStr(r("NFactura") & String.Empty)
                    eCobros.IDCContable = cn
                    eCobros.Row = r
                    AplicarCobros(AplicarCobros.Length - 1).Add(eCobros)
                End If
            Next
        End If

        'Ahora hay que reordenar las cuentas para que primero salgan las de ejercicio no tributario
        If Not AplicarCobros Is Nothing AndAlso AplicarCobros.Length > 0 Then
            ' The tax headers are appended in their original order after the accounting headers.
            For ii As Integer = 0 To AplicarCobros.Length - 1
                ReDim Preserve AplicarPagos(AplicarPagos.Length)
                AplicarPagos(AplicarPagos.Length - 1) = AplicarCobros(ii)
            Next
        End If

        ' The array is empty when no simulated rows match.
        Return AplicarPagos
    End Function
End Class

#End Region
