' Posts rental deposit collections (cobros) to the ledger and reverses such postings, through task
' pipelines run by ProcessServer. PrcContabilizacionFianzaAlquiler takes a table of collections
' wrapped in DataPrcContabilizacionFianzaAlq and reads their simulated ledger lines. It turns each
' line into one entry header per ledger (general, plus tributary when multiple accounting is on),
' and PrcCrearAsientoFianzaAlq then processes these one at a time. PrcAddApuntesFianzaAlq opens a
' transaction and runs PrcAddApuntes; for each entry whose state is Contabilizar it updates the
' matching collections, runs EliminarAsientosGenerados and commits. Descontabilizar gathers what
' one collection has posted and passes it to DescontabilizarFianzaAlquiler.
Option Compare Text
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.General.Comunes
Partial Public Class ContabilizacionFianzaAlquiler
        ''' <summary>
        ''' The two tasks must run in this order, because the unposting task works only on the
        ''' DataDescontabilizacion built by the lookup.
        ''' </summary>
        <Task()> Public Shared Sub Descontabilizar(ByVal IDCobro As Integer, ByVal services As ServiceProvider)
            Dim oData As DataDescontabilizacion = ProcessServer.ExecuteTask(Of _
             Integer, DataDescontabilizacion)(AddressOf RecuperarElementosDescontabilizar, IDCobro, services)
            ProcessServer.ExecuteTask(Of DataDescontabilizacion)(AddressOf DescontabilizarFianzaAlquiler, oData, services)
        End Sub

        <Task()> Public Shared Function RecuperarElementosDescontabilizar(ByVal IDCobro As Integer, ByVal services As ServiceProvider) As DataDescontabilizacion
            Dim filtro As New Filter
            Dim dt As DataTable
            filtro.Add(New NumberFilterItem("IDCobro", IDCobro))
            ' Rows whose Contabilizado is Ninguno were never posted, so they are left out; a
            ' collection with no posted rows reaches the error branch below.
            filtro.Add(New NumberFilterItem("Contabilizado", FilterOperator.NotEqual, enumContabilizado.Ninguno))
            dt = New DataEngine().Filter("vNegDescontabilizarCobroFianza", filtro)
            If dt.Rows.Count > 0 Then
                ' The whole result table goes into the container, and NuevaSituacion is set to 0
                ' so that it starts with that situation value.
                Dim oDescontabilizacion As New DataDescontabilizacion(dt, -1)
                oDescontabilizacion.NuevaSituacion = 0
                Return oDescontabilizacion
            Else
                ' GenerateError raises the error, so a collection with nothing posted stops the
                ' unposting before DescontabilizarFianzaAlquiler runs.
                ApplicationService.GenerateError("No hay elementos a descontabilizar. Revise sus datos.")
            End If
        End Function

    End Class

    <Serializable()> _
  Public Class DataPrcContabilizacionFianzaAlq
        Inherits DataPrcContabilizacion

        Public CobrosContabilizar As DataTable

        ''' <summary>
        ''' The exercise comes only from the first row, so all collections in one run are assumed to
        ''' share it. With a null or empty table both fields stay unset, and
        ''' PrepararDatosContabilizar then reports that there is nothing to post.
        ''' </summary>
        Public Sub New(ByVal dtCobros As DataTable)
            If Not dtCobros Is Nothing AndAlso dtCobros.Rows.Count > 0 Then
                Me.IDEjercicio = dtCobros.Rows(0).Item("IDEjercicio")
                Me.CobrosContabilizar = dtCobros
            End If
        End Sub
    End Class

    Public Class PrcContabilizacionFianzaAlquiler
        Inherits Process(Of DataPrcContabilizacionFianzaAlq, ResultContabilizacion)

        ''' <summary>
        ''' The tasks run in sequence: initial data, building the entry headers, checking that some
        ''' exist, one PrcCrearAsientoFianzaAlq per header, and then collecting the result.
        ''' </summary>
        Public Overrides Sub RegisterTasks()
            AddTask(Of DataPrcContabilizacionFianzaAlq)(AddressOf ProcesoContabilizacion.DatosIniciales)
            AddTask(Of DataPrcContabilizacionFianzaAlq, AsientoCab())(AddressOf PrepararDatosContabilizar)
            AddTask(Of AsientoCab())(AddressOf ProcesoContabilizacion.ValidarExistenDatosContabilizar)
            AddForEachTask(Of PrcCrearAsientoFianzaAlq)()
            AddTask(Of Object, ResultContabilizacion)(AddressOf ProcesoContabilizacion.GetResultado)
        End Sub

        ''' <summary>
        ''' Returns one AsientoCab per simulated ledger line and ledger. General-ledger headers come
        ''' first, followed by the tributary ones.
        ''' </summary>
        <Task()> Public Shared Function PrepararDatosContabilizar(ByVal data As DataPrcContabilizacionFianzaAlq, ByVal services As ServiceProvider) As AsientoCab()
            If data.CobrosContabilizar Is Nothing OrElse data.CobrosContabilizar.Rows.Count = 0 Then ApplicationService.GenerateError("No hay Fianzas a Contabilizar.")

            ' The Or filter matches any of the given collections by IDDocumento; it is then added
            ' as one clause to the And filter below.
            Dim filtroCobros As New Filter(FilterUnionOperator.Or)
            For Each drCobro As DataRow In data.CobrosContabilizar.Rows
                filtroCobros.Add(New NumberFilterItem("IDDocumento", drCobro("IDCobro")))
            Next

            Dim filtro As New Filter
            ' Only the deposit's collection is posted (its compensation, negative, stays to be
            ' compensated), and no row whose status is already Todas.
            filtro.Add(New NumberFilterItem("Importe", FilterOperator.GreaterThan, 0))
            filtro.Add(filtroCobros)
            filtro.Add(New NumberFilterItem("Contabilizado", FilterOperator.NotEqual, enumContabilizado.Todas))

            ' The simulation view supplies the prospective ledger lines for each collection,
            ' including its account, document number and posting status.
            Dim dtApuntes As DataTable = New DataEngine().Filter("SimulacionContableCobro", filtro)

            Dim AsientosElementos As AsientoCab() : AsientosElementos = New AsientoCab() {}
            Dim AsientosFianza As AsientoCab() : AsientosFianza = New AsientoCab() {}
            Dim sortFecha As String : sortFecha = "Fecha"

            Dim ParametrosContabilidad As ParametroContabilizacion : ParametrosContabilidad = services.GetService(Of ParametroContabilizacion)()
            Dim EjerciciosContables As EntityInfoCache(Of EjercicioContableInfo) : EjerciciosContables = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()

            ' Sorting by Fecha means the headers, and therefore the entries, are created in date
            ' order.
            For Each drapunte As DataRow In dtApuntes.Select(Nothing, sortFecha)
                Dim cIDEjercicioElem As String
                Dim cFechaApunteElem As Date
                ' When ContabilidadEnVto is set, each line posts on its own date, in the default
                ' exercise for that date. Otherwise every line uses the exercise and date of the
                ' whole run.
                If CBool(Nz(drapunte("ContabilidadEnVto"), False)) Then
                    cIDEjercicioElem = ProcessServer.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, drapunte("Fecha"), services)
                    cFechaApunteElem = drapunte("Fecha")
                Else
                    cIDEjercicioElem = data.IDEjercicio
                    cFechaApunteElem = data.FechaApunte
                End If

                Dim cIDEjercicioTrib As String : cIDEjercicioTrib = String.Empty
                ' With multiple accounting, the tributary exercise is the one linked to the
                ' general exercise. Without it the tributary ID stays empty, and no tributary
                ' header is built.
                If ParametrosContabilidad.ContabilidadMultiple Then
                    Dim eEjElem As EjercicioContableInfo = EjerciciosContables.GetEntity(cIDEjercicioElem)
                    cIDEjercicioTrib = eEjElem.IDEjercicioTributario
                End If

                ' Si han marcado contabilizar solo general no se incluyen en el apunte tributario 
                If drapunte("Contabilizado") = enumContabilizado.ContabGeneral Then cIDEjercicioTrib = String.Empty
                ' Si han marcado contabilizar solo tributario no se incluyen en el apunte general 
                If drapunte("Contabilizado") = enumContabilizado.ContabTrib Then cIDEjercicioElem = String.Empty

                ' An empty exercise means this ledger is skipped for the line. For example, a row
                ' with status ContabTrib produces only a tributary header.
                If Length(cIDEjercicioElem) > 0 Then
                    ' The array grows by one slot and the new header goes into the last index, so
                    ' each line produces its own header with exactly one element.
                    ReDim Preserve AsientosElementos(AsientosElementos.Length)

                    AsientosElementos(AsientosElementos.Length - 1) = New AsientoCab(cIDEjercicioElem, cFechaApunteElem, enumDiarioTipoApunte.CobroFianzaAlq)
                    AsientosElementos(AsientosElementos.Length - 1).DescApunte = data.DescApunte

                    Dim doc2Contabilizar As New ElementoContabilizar()
                    doc2Contabilizar.IDDocumento = drapunte("IDDocumento")
                    doc2Contabilizar.NDocumento = drapunte("NDocumento") & String.Empty
                    doc2Contabilizar.IDCContable = drapunte("Cuenta") & String.Empty
                    doc2Contabilizar.Row = drapunte
                    AsientosElementos(AsientosElementos.Length - 1).Add(doc2Contabilizar)
                End If

                ' The same line is added again under the tributary exercise, with the same date,
                ' document, account and source row as the general header.
                If Length(cIDEjercicioTrib) > 0 Then
                    ReDim Preserve AsientosFianza(AsientosFianza.Length)
                    AsientosFianza(AsientosFianza.Length - 1) = New AsientoCab(cIDEjercicioTrib, cFechaApunteElem, enumDiarioTipoApunte.CobroFianzaAlq)

                    AsientosFianza(AsientosFianza.Length - 1).DescApunte = data.DescApunte

                    Dim doc2Contabilizar As New ElementoContabilizar()
                    doc2Contabilizar.IDDocumento = drapunte("IDDocumento")
                    doc2Contabilizar.NDocumento = drapunte("NDocumento") & String.Empty
                    doc2Contabilizar.IDCContable = drapunte("Cuenta") & String.Empty
                    doc2Contabilizar.Row = drapunte

                    AsientosFianza(AsientosFianza.Length - 1).Add(doc2Contabilizar)
                End If
            Next

            ' Appending the tributary headers after the general ones is what fixes the order. For
            ' example, with multiple accounting and two lines, one of them marked ContabGeneral,
            ' the result is [general1, general2, tributary2].
            If Not AsientosFianza Is Nothing AndAlso AsientosFianza.Length > 0 Then
                For cont As Integer = 0 To AsientosFianza.Length - 1
                    ReDim Preserve AsientosElementos(AsientosElementos.Length)
                    AsientosElementos(AsientosElementos.Length - 1) = AsientosFianza(cont)
                Next
            End If

            Return AsientosElementos

        End Function

    End Class

    Public Class PrcAddApuntesFianzaAlq
        Inherits Process(Of DataPrcAddApuntesSituacion, DataResultadoAddApuntes)

        ''' <summary>
        ''' PrepararInformacionProceso must run first, because it registers the process info and
        ''' opens the transaction that TratarElementosContabilizadosCorrectamente commits later.
        ''' </summary>
        Public Overrides Sub RegisterTasks()
            AddTask(Of DataPrcAddApuntesSituacion)(AddressOf PrepararInformacionProceso)
            AddProcess(Of PrcAddApuntes)()
            AddTask(Of DataResultadoAddApuntes)(AddressOf TratarElementosContabilizadosCorrectamente)
            AddTask(Of Object, DataResultadoAddApuntes)(AddressOf ProcesoAddApuntes.GetResultadoAddApuntes)
        End Sub

        <Task()> Public Shared Sub PrepararInformacionProceso(ByVal data As DataPrcAddApuntesSituacion, ByVal services As ServiceProvider)
            ' ActualizarCobrosFianza later reads this ProcessInfoContabilizacion from services to
            ' decide whether to change each collection's situation.
            services.RegisterService(New ProcessInfoContabilizacion(5))
            ProcessServer.ExecuteTask(Of Object)(AddressOf Comunes.BeginTransaction, Nothing, services)
        End Sub
        ''' <summary>
        ''' Carries the collection IDs of one posted entry, together with the exercise and date that
        ''' are written back onto those collections.
        ''' </summary>
        <Serializable()> Public Class DataActualizarCobrosFianza
            Public IDCobros() As Integer
            Public IDEjercicio As String
            Public FechaApunte As Date

            Public Sub New(ByVal IDCobros() As Integer, ByVal IDEjercicio As String, ByVal FechaApunte As Date)
                Me.IDCobros = IDCobros
                Me.IDEjercicio = IDEjercicio
                Me.FechaApunte = FechaApunte
            End Sub
        End Class

        <Task()> Public Shared Sub TratarElementosContabilizadosCorrectamente(ByVal data As DataResultadoAddApuntes, ByVal services As ServiceProvider)
            ' The states come from the DataResultadoAddApuntes registered in services, while the
            ' ledger lines come from the data passed into the task.
            Dim resultado As DataResultadoAddApuntes : resultado = services.GetService(Of DataResultadoAddApuntes)()

            If Not resultado.Estados Is Nothing Then
                For Each regEstado As DataAsientoEstado In resultado.Estados.Items.Values
                    If regEstado.Estado = enumDiarioAccionesContables.Contabilizar Then
                        ' Si el estado está contabilizado lo actualizamos.
                        Dim filtroAs As Filter = New Filter()
                        filtroAs.Add(New StringFilterItem("IDEjercicio", regEstado.IDEjercicio))
                        filtroAs.Add(New NumberFilterItem("NAsiento", regEstado.NAsiento))
                        ' The filter is composed as an ADO expression so that it can be used with
                        ' DataTable.Select on the in-memory lines of this entry.
                        Dim filtroAsientos As String = filtroAs.Compose(New AdoFilterComposer)
                        Dim drApuntes As DataRow() = data.Asientos.Apuntes.Select(filtroAsientos)
                        If drApuntes.Length > 0 Then
                            'Recuperamos el documento del asiento
                            Dim dr As Integer()
                            dr = New Integer() {}
                            For Each drapunte As DataRow In drApuntes
                                ' Lines without an IDDocumento are skipped. The same ID may appear
                                ' more than once, which is harmless because it ends up in an IN
                                ' list.
                                If Length(drapunte("IDDocumento")) > 0 Then
                                    ReDim Preserve dr(dr.Length)
                                    dr(dr.Length - 1) = drapunte("IDDocumento")
                                End If
                            Next

                            Dim dataActualizarCobrosFianza As DataActualizarCobrosFianza
                            ' The exercise and apunte date are taken from the entry's first line,
                            ' since all lines of one entry share them.
                            dataActualizarCobrosFianza = New DataActualizarCobrosFianza(dr, drApuntes(0)("IDEjercicio"), drApuntes(0)("FechaApunte"))
                            ProcessServer.ExecuteTask(Of DataActualizarCobrosFianza)(AddressOf ActualizarCobrosFianza, dataActualizarCobrosFianza, services)
                            Dim dataEliminarAsientos As New ProcesoAddApuntes.DataEliminarAsientosGenerados(drApuntes(0)("IDEjercicio"), regEstado.NAsiento, resultado.Asientos)
                            ProcessServer.ExecuteTask(Of ProcesoAddApuntes.DataEliminarAsientosGenerados)(AddressOf ProcesoAddApuntes.EliminarAsientosGenerados, dataEliminarAsientos, services)

                            ' The commit sits inside the loop, so it runs once for each posted
                            ' entry, after its collections have been updated.
                            ProcessServer.ExecuteTask(Of Boolean)(AddressOf Comunes.CommitTransaction, True, services)
                        End If
                    End If
                Next
            End If
        End Sub

        <Task()> Public Shared Sub ActualizarCobrosFianza(ByVal data As DataActualizarCobrosFianza, ByVal services As ServiceProvider)

            ' The integers are copied into an Object array because InListFilterItem takes an
            ' Object array of values.
            Dim listIDCobro(data.IDCobros.Length - 1) As Object
            data.IDCobros.CopyTo(listIDCobro, 0)

            ' Servicios
            Dim infoProceso As ProcessInfoContabilizacion : infoProceso = services.GetService(Of ProcessInfoContabilizacion)()
            Dim cacheEjercicioInfo As EntityInfoCache(Of EjercicioContableInfo) : cacheEjercicioInfo = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
            Dim oParCont As ParametroContabilizacion : oParCont = services.GetService(Of ParametroContabilizacion)()
            Dim cacheContabDoble As ContabilizacionesDobles : cacheContabDoble = services.GetService(Of ContabilizacionesDobles)()

            Dim fCobros As New Filter
            fCobros.Add(New InListFilterItem("IDCobro", listIDCobro, FilterType.Numeric))


            Dim cacheEstados As EntityInfoCache(Of EstadoCobroInfo) : cacheEstados = services.GetService(Of EntityInfoCache(Of EstadoCobroInfo))()

            Dim oCobro As New Cobro
            Dim oCobros As DataTable = oCobro.Filter(fCobros)

            For Each drCobro As DataRow In oCobros.Rows
                ' Only collections not yet fully posted are updated. For these, ValidarEstado
                ' recomputes the Contabilizado status for the CobroFianzaAlq entry type.
                If drCobro("Contabilizado") <> enumContabilizado.Todas Then
                    Dim dgv As New Comunes.DataValidarEstado(drCobro("IdCobro"), enumDiarioTipoApunte.CobroFianzaAlq)
                    drCobro("Contabilizado") = ProcessServer.ExecuteTask(Of Comunes.DataValidarEstado, Integer)(AddressOf Comunes.ValidarEstado, dgv, services)
                    If oParCont.ContabilidadMultiple Then
                        If drCobro("Contabilizado") = enumContabilizado.Todas Then
                            ' Recording a collection that has reached Todas lets a later call for
                            ' the same collection, such as the second ledger's entry, pass the
                            ' check in the Else branch.
                            cacheContabDoble.AddElement(drCobro("IDCobro"), enumDiarioTipoApunte.CobroFianzaAlq)
                        End If

                        ' A general exercise is written as is. For a tributary exercise, the first
                        ' general exercise linked to it is stored instead, and if none is found
                        ' IDEjercicio is left unchanged.
                        Dim eje As EjercicioContableInfo = cacheEjercicioInfo.GetEntity(data.IDEjercicio)
                        If Not eje.EjercicioTributario Then
                            drCobro("IDEjercicio") = data.IDEjercicio
                        Else
                            If eje.EjercicioTributario Then
                                Dim dtEjElemento As DataTable = New EjercicioContable().Filter(New StringFilterItem("IDEjercicioTributario", data.IDEjercicio), , "TOP 1 IDEjercicio")
                                If dtEjElemento.Rows.Count > 0 AndAlso Length(dtEjElemento.Rows(0).Item("IDEjercicio")) > 0 Then
                                    drCobro("IDEjercicio") = dtEjElemento.Rows(0).Item("IDEjercicio")
                                End If
                            End If
                        End If
                    Else
                        drCobro("IDEjercicio") = data.IDEjercicio
                    End If

                    ' The accounting date is set to the current day, while the collection date
                    ' becomes the entry's apunte date.
                    drCobro("FechaContabilizacion") = Today
                    drCobro("FechaCobro") = data.FechaApunte

                    ' The situation changes only when NuevaSituacion has a value of zero or more.
                    ' IDAgrupacion is then copied from that situation, but only when the situation
                    ' defines one.
                    If infoProceso.NuevaSituacion.HasValue AndAlso (infoProceso.NuevaSituacion >= 0) Then
                        drCobro("Situacion") = infoProceso.NuevaSituacion

                        Dim CobroEstado As EstadoCobroInfo : CobroEstado = cacheEstados.GetEntity(drCobro("Situacion"))
                        If Length(CobroEstado.IDAgrupacion) > 0 Then drCobro("IDAgrupacion") = CobroEstado.IDAgrupacion
                    End If
                    ' These tasks derive related dates from the updated row through a property
                    ' accessor, so the changes stay within the same DataRow.
                    ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Cobro.ActualizarFechaParaDeclaracionFactura, New DataRowPropertyAccessor(drCobro), services)
                    ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Pago.ActualizarFechaPagoDesdeCobro, New DataRowPropertyAccessor(drCobro), services)
                Else
                    ' Raises an error for a collection that is already fully posted, unless
                    ' multiple accounting is on and this same collection was recorded in
                    ' ContabilizacionesDobles when it reached Todas.
                    If Not (oParCont.ContabilidadMultiple AndAlso cacheContabDoble.ExistElement(drCobro("IDCobro"), enumDiarioTipoApunte.CobroFianzaAlq)) Then 'Si no está contabilizado en contabilidad Tributaria salimos
                        ApplicationService.GenerateError("El Cobro ya está contabilizado.")
                    End If
                End If
            Next
            ' All modified collection rows are saved together in a single UpdatePackage once the
            ' loop ends.
            BusinessHelper.UpdatePackage(New UpdatePackage(oCobros))
        End Sub
    End Class
