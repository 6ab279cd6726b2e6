' Posts perpetual-inventory journal entries for stock documents, and refuses dates that fall in a
' closed fiscal year or period. Each public Sincronizar method is an interface entry point that
' hands its input to a shared Task routine through ProcessServer. Each routine first runs a
' simulation process to build entry rows (Asientos plus Analitica), then runs an add-apuntes
' process to write them. Only the purchase and sales delivery-note paths open their own
' transaction and turn the per-entry states into a Contabilizado value. The paths for stock
' movements, raw-material exits, finished-product entries, route control and order closing do
' nothing unless ParametroGeneral.GestionInventarioPermanente is set. Option Compare Text makes
' string comparisons in this file case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General.Comunes
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General

''' <summary>
''' The class derives from ContextBoundObject, so instances are bound to a remoting context where
''' the Transactional attribute applies; the delivery-note methods also begin and commit
''' transactions explicitly through AdminData.
''' </summary>
<Transactional()> _
Public Class InvPermanenteStock
    Inherits ContextBoundObject
    Implements IStockInventarioPermanente

    ''' <summary>
    ''' Reports an error through ApplicationService.GenerateError if Fecha lies in a closed fiscal
    ''' year or closed period; it checks nothing when perpetual inventory is off. It first checks
    ''' the default fiscal year found for the date, then, with multiple accounting, the tax fiscal
    ''' year linked to it.
    ''' </summary>
    Public Sub ValidarPeriodoCerrado(ByVal Fecha As Date, ByVal services As ServiceProvider) Implements IStockInventarioPermanente.ValidarPeriodoCerrado
        Dim ParamGral As ParametroGeneral = services.GetService(Of ParametroGeneral)()
        If ParamGral.GestionInventarioPermanente Then
            Dim ParamCont As ParametroContabilidad = services.GetService(Of ParametroContabilidad)()
            Dim EjerInfo As EjercicioContableInfo
            ' The fiscal year is resolved from the date, so a date in another year is checked
            ' against that year's own closing state.
            EjerInfo = ProcessServer.ExecuteTask(Of Date, EjercicioContableInfo)(AddressOf EjercicioContable.PredeterminadoInfo, Fecha, services)
            ' Validar si el Ejercicios está cerrado
            If EjerInfo.EjercicioCerrado Then
                ApplicationService.GenerateError("El Ejercicio {0} está cerrado. ", Quoted(EjerInfo.IDEjercicio))
            End If
            ' Validar si el Período está cerrado
            If EjerInfo.UltimoMesCerrado > 0 Then
                ' UltimoMesCerrado is only compared when it is positive, so a year with no closed
                ' month skips the period lookup entirely.
                Dim dataPeriodo As Cierre.DataGetPeriodoFecha
                Dim periodo As Integer
                dataPeriodo = New Cierre.DataGetPeriodoFecha(EjerInfo.IDEjercicio, Fecha)
                periodo = ProcessServer.ExecuteTask(Of Cierre.DataGetPeriodoFecha, Integer)(AddressOf Cierre.GetPeriodoFecha, dataPeriodo, services)
                ' Worked example: UltimoMesCerrado = 3 and Fecha maps to period 2, so 3 >= 2 gives
                ' an error; a date in period 4 passes, because 3 < 4.
                If EjerInfo.UltimoMesCerrado >= periodo Then
                    ApplicationService.GenerateError("El Período {0} del Ejercicio {1} está cerrado. ", _
                                        Quoted(CStr(periodo)), _
                                        Quoted(EjerInfo.IDEjercicio))
                End If
            End If

            ' With multiple accounting the same two checks run again against the tax fiscal year,
            ' so a date must be open in both years.
            If ParamCont.ContabilidadMultiple Then
                ' An empty tax-year ID is reported before the cache lookup, which needs that ID as
                ' its key.
                If Length(EjerInfo.IDEjercicioTributario) = 0 Then _
                    ApplicationService.GenerateError("Debe indicar un Ejercicio Tributario para el Ejercicio {0}.", _
                                       Quoted(EjerInfo.IDEjercicio))

                ' The tax year is fetched by its ID from the entity cache, not by date, because
                ' its ID comes from the default year's record.
                Dim objEntityCache As EntityInfoCache(Of EjercicioContableInfo) = _
                        services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()

                Dim EjerTribInfo As EjercicioContableInfo = objEntityCache.GetEntity(EjerInfo.IDEjercicioTributario)

                ' Validar si el Ejercicios está cerrado
                If EjerTribInfo.EjercicioCerrado Then
                    ApplicationService.GenerateError("El Ejercicio {0} está cerrado. ", Quoted(EjerTribInfo.IDEjercicio))
                End If
                ' Validar si el Período está cerrado
                If EjerTribInfo.UltimoMesCerrado > 0 Then
                    Dim dataPeriodo As Cierre.DataGetPeriodoFecha
                    Dim periodo As Integer
                    ' The period number is recomputed against the tax year, since the same date
                    ' can map to a different period there than in the default year.
                    dataPeriodo = New Cierre.DataGetPeriodoFecha(EjerTribInfo.IDEjercicio, Fecha)
                    periodo = ProcessServer.ExecuteTask(Of Cierre.DataGetPeriodoFecha, Integer)(AddressOf Cierre.GetPeriodoFecha, dataPeriodo, services)
                    If EjerTribInfo.UltimoMesCerrado >= periodo Then
                        ApplicationService.GenerateError("El Período {0} del Ejercicio {1} está cerrado. ", _
                                            Quoted(CStr(periodo)), _
                                            Quoted(EjerTribInfo.IDEjercicio))
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Posts one purchase delivery line inside a transaction and returns its new Contabilizado
    ''' state. On any exception the transaction is rolled back, the exception is not rethrown, and
    ''' the caller gets back the Contabilizado value it passed in.
    ''' </summary>
    Public Function SincronizarContaAlbaranCompra(ByVal IDLineaAlbaran As Integer, ByVal Contabilizado As enumContabilizado, ByVal services As ServiceProvider) As Integer Implements IStockInventarioPermanente.SincronizarContaAlbaranCompra

        Dim result As enumContabilizado = Contabilizado
        Try
            AdminData.BeginTx()
            Dim objParam As ParametroContabilidad = services.GetService(Of ParametroContabilidad)()
            ' The single line is wrapped in a one-element array, and the multiple-accounting
            ' setting rides along as the task's second argument.
            Dim Data As New DataContabilizarLineasAlbaran(New Integer() {IDLineaAlbaran}, objParam.ContabilidadMultiple)
            ' The Integer returned by the task is cast back to enumContabilizado; if the task
            ' raises an error, this assignment never runs and result keeps the input value.
            result = CType(ProcessServer.ExecuteTask(Of DataContabilizarLineasAlbaran, Integer)(AddressOf ContabilizarLineasAlbaranCompra, Data, services), enumContabilizado)
            AdminData.CommitTx(True)
        Catch ex As Exception
            AdminData.RollBackTx()
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Simulates the entries for the given lines, writes them, and then reads back the per-entry
    ''' states. A state of -1 is the value this code treats as a successful write; any other state
    ''' becomes an error.
    ''' </summary>
    <Task()> _
    Public Shared Function ContabilizarLineasAlbaranCompra(ByVal data As DataContabilizarLineasAlbaran, ByVal services As ServiceProvider) As Integer

        Dim dataSimulacion As New DataPrcContabilizacionAC(data.IDLineasAlbaran)
        dataSimulacion.AsientoMultipleObligatorio = data.AsientoMultipleObligatorio
        ' Zero is returned when the simulation yields nothing, when no states come back, or when
        ' the single-accounting branch is taken, because only the multiple branch assigns this
        ' variable.
        Dim intResultCont As enumContabilizado = 0
        ' Simulation runs first because the add-apuntes process takes its Asientos and Analitica
        ' tables as input.
        Dim resultSimulacion As ResultContabilizacion = CType(ProcessServer.RunProcess(GetType(PrcContabilizacionAlbaranCompra), dataSimulacion, services), ResultContabilizacion)
        If Not resultSimulacion Is Nothing AndAlso _
            Not resultSimulacion.Asientos Is Nothing Then
            ' False is passed as the third flag to the add-apuntes process, and
            ' AsientoMultipleObligatorio is passed unchanged.
            Dim dataAddApuntes As New DataPrcAddApuntesAlbaran(resultSimulacion.Asientos, resultSimulacion.Analitica, False, data.AsientoMultipleObligatorio)
            Dim AddApuntesResult As DataResultadoAddApuntes = _
                     CType(ProcessServer.RunProcess(GetType(PrcAddApuntesAlbaranCompra), _
                     dataAddApuntes, services), DataResultadoAddApuntes)

            If Not AddApuntesResult Is Nothing AndAlso _
                    Not AddApuntesResult.Estados Is Nothing AndAlso _
                    AddApuntesResult.Estados.Items.Count > 0 Then

                ' Every state key is processed against the same line ID. With several keys in
                ' multiple mode, the value returned is the one from the last successful key.
                For Each cSincro As String In AddApuntesResult.Estados.Items.Keys

                    ' The row-count guard prevents indexing into an empty Asientos table before
                    ' IDDocumento is read from its first row.
                    If resultSimulacion.Asientos.Rows.Count > 0 Then
                        Dim nid As Integer = CInt(resultSimulacion.Asientos.Rows(0)("IDDocumento"))
                        Dim DataEstado As DataAsientoEstado = AddApuntesResult.Estados.Items(cSincro)

                        If DataEstado.Estado = -1 Then

                            If Not data.AsientoMultipleObligatorio Then

                                ' In single-accounting mode the validated state is written
                                ' straight onto the purchase line's Contabilizado column and
                                ' saved, so the method itself still returns 0.
                                Dim tbl As DataTable = New AlbaranCompraLinea().SelOnPrimaryKey(nid)
                                If tbl.Rows.Count > 0 Then
                                    Dim dataValidRes As New DataValidarEstado(nid, enumDiarioTipoApunte.TipoApunteAlbaranCompra)
                                    tbl.Rows(0)("Contabilizado") = ProcessServer.ExecuteTask(Of DataValidarEstado, Integer)(AddressOf ValidarEstado, dataValidRes, services)
                                    BusinessHelper.UpdateTable(tbl)
                                End If
                            Else
                                ' In multiple mode nothing is written here, and the validated
                                ' state is handed back to the caller instead.
                                Dim data1 As New DataValidarEstado(nid, enumDiarioTipoApunte.TipoApunteAlbaranCompra)
                                intResultCont = CType(ProcessServer.ExecuteTask(Of DataValidarEstado, Integer)(AddressOf ValidarEstado, data1, services), enumContabilizado)
                            End If

                        Else
                            ' The failure text is built from the state object itself. When this
                            ' runs under SincronizarContaAlbaranCompra, the error lands in that
                            ' method's Catch, which rolls back all posting done so far.
                            Dim strMessage1 As String = ProcessServer.ExecuteTask(Of DataAsientoEstado, String)(AddressOf DataAsientoEstado.GetMensajeError, DataEstado, services)
                            ApplicationService.GenerateError(strMessage1)
                        End If
                    End If
                Next
            End If
        End If
        Return intResultCont
    End Function

    ''' <summary>
    ''' This is the sales counterpart of SincronizarContaAlbaranCompra: it uses the same transaction
    ''' wrapping and the same fallback to the incoming Contabilizado value when an exception occurs.
    ''' </summary>
    Public Function SincronizarContaAlbaranVenta(ByVal IDLineaAlbaran As Integer, ByVal Contabilizado As enumContabilizado, ByVal services As ServiceProvider) As Integer Implements IStockInventarioPermanente.SincronizarContaAlbaranVenta
        Dim result As enumContabilizado = Contabilizado

        ' The parameter is read before the Try block, so a failure at this step is not caught by
        ' the rollback handler below.
        Dim objParam As ParametroContabilidad = services.GetService(Of ParametroContabilidad)()
        Try
            AdminData.BeginTx()
            Dim Data As New DataContabilizarLineasAlbaran(New Integer() {IDLineaAlbaran}, objParam.ContabilidadMultiple)
            result = CType(ProcessServer.ExecuteTask(Of DataContabilizarLineasAlbaran, Integer)(AddressOf ContabilizarLineasAlbaranVenta, Data, services), enumContabilizado)
            AdminData.CommitTx(True)
        Catch ex As Exception
            AdminData.RollBackTx()
        End Try

        Return result

    End Function

    ''' <summary>
    ''' This follows the same simulate, write and check-states sequence as the purchase version, but
    ''' it uses the sales processes and the sales line table.
    ''' </summary>
    <Task()> _
    Public Shared Function ContabilizarLineasAlbaranVenta(ByVal data As DataContabilizarLineasAlbaran, ByVal services As ServiceProvider) As Integer
        Dim objParam As ParametroContabilidad = services.GetService(Of ParametroContabilidad)()

        Dim dataSimulacion As New DataPrcContabilizacionAV(data.IDLineasAlbaran)
        dataSimulacion.AsientoMultipleObligatorio = data.AsientoMultipleObligatorio
        Dim intResultCont As enumContabilizado = 0
        Dim resultSimulacion As ResultContabilizacion = CType(ProcessServer.RunProcess(GetType(PrcContabilizacionAlbaranVenta), dataSimulacion, services), ResultContabilizacion)
        If Not resultSimulacion Is Nothing AndAlso _
        Not resultSimulacion.Asientos Is Nothing Then

            Dim dataAddApuntes As New DataPrcAddApuntesAlbaran(resultSimulacion.Asientos, resultSimulacion.Analitica, False, data.AsientoMultipleObligatorio)
            Dim AddApuntesResult As DataResultadoAddApuntes = _
                     CType(ProcessServer.RunProcess(GetType(PrcAddApuntesAlbaranVenta), _
                     dataAddApuntes, services), DataResultadoAddApuntes)
            If Not AddApuntesResult Is Nothing AndAlso _
                Not AddApuntesResult.Estados Is Nothing AndAlso _
                AddApuntesResult.Estados.Items.Count > 0 Then
                For Each cSincro As String In AddApuntesResult.Estados.Items.Keys
                    ' The line ID is always taken from the first entry row of the simulation,
                    ' whatever the state key is.
                    Dim nid As Integer = CInt(resultSimulacion.Asientos.Rows(0)("IDDocumento"))
                    Dim DataEstado As DataAsientoEstado = AddApuntesResult.Estados.Items(cSincro)
                    If DataEstado.Estado = -1 Then
                        If Not data.AsientoMultipleObligatorio Then
                            ' In single-accounting mode the sales line's Contabilizado column is
                            ' updated and saved here, and 0 is returned.
                            Dim tbl As DataTable = New AlbaranVentaLinea().SelOnPrimaryKey(nid)
                            If tbl.Rows.Count > 0 Then
                                Dim dataValidRes As New DataValidarEstado(nid, enumDiarioTipoApunte.TipoApunteAlbaranVenta)
                                tbl.Rows(0)("Contabilizado") = ProcessServer.ExecuteTask(Of DataValidarEstado, Integer)(AddressOf ValidarEstado, dataValidRes, services)
                                BusinessHelper.UpdateTable(tbl)
                            End If

                        Else
                            Dim data1 As New DataValidarEstado(nid, enumDiarioTipoApunte.TipoApunteAlbaranVenta)
                            intResultCont = CType(ProcessServer.ExecuteTask(Of DataValidarEstado, Integer)(AddressOf ValidarEstado, data1, services), enumContabilizado)

                        End If
                    Else
                        ' Any state other than -1 is turned into its error message and raised,
                        ' which stops the loop at the first failure.
                        Dim strMessage1 As String = ProcessServer.ExecuteTask(Of DataAsientoEstado, String)(AddressOf DataAsientoEstado.GetMensajeError, DataEstado, services)
                        ApplicationService.GenerateError(strMessage1)
                    End If
                Next

            End If
        End If
        Return intResultCont
    End Function

    ''' <summary>
    ''' Undoes sales entries listed in the given table by delegating to
    ''' ContabilizacionAlbaranVenta.Descontabilizar; no transaction is opened at this level.
    ''' </summary>
    Public Sub SincronizarDescontaAlbaranVenta(ByVal dtApuntesDescontabilizar As System.Data.DataTable, ByVal services As ServiceProvider) Implements IStockInventarioPermanente.SincronizarDescontaAlbaranVenta
        Dim DataDesc As New DataDescontabilizacion(dtApuntesDescontabilizar, -1)
        ProcessServer.ExecuteTask(Of DataDescontabilizacion)(AddressOf ContabilizacionAlbaranVenta.Descontabilizar, DataDesc, services)
    End Sub

    ''' <summary>
    ''' Applies all-or-nothing to a batch of stock entries under multiple accounting. If some
    ''' entries failed but not all, the successful ones are deleted and re-marked as failed, so that
    ''' no partial set remains. With single accounting the states are left untouched.
    ''' </summary>
    <Task()> _
    Public Shared Sub ValidarContaAsientosCompletosStock(ByVal data As DataValidarAsientosCompletosStock, ByVal services As ServiceProvider)
        Dim objParam As ParametroContabilidad = services.GetService(Of ParametroContabilidad)()
        If objParam.ContabilidadMultiple Then
            Dim cError As String = String.Empty
            Dim cont As Integer
            ' Counts failed states; cError keeps only the message of the last failure seen.
            For Each cSynchro As String In data.ResultAddApuntes.Estados.Items.Keys
                Dim DataEstado As DataAsientoEstado = data.ResultAddApuntes.Estados.Items(cSynchro)
                If DataEstado.Estado <> -1 Then
                    cont += 1
                    cError = ProcessServer.ExecuteTask(Of DataAsientoEstado, String)(AddressOf DataAsientoEstado.GetMensajeError, DataEstado, services)
                End If
            Next
            ' Worked example: 3 states with 1 failure gives cont = 1, which differs from 3, so the
            ' 2 successful entries are removed. With 3 failures nothing succeeded, and with 0
            ' failures nothing needs undoing, so neither case enters the rollback.
            If cont > 0 Then
                If data.ResultAddApuntes.Estados.Items.Keys.Count <> cont Then
                    ' rollback
                    For Each cSynchro As String In data.ResultAddApuntes.Estados.Items.Keys
                        Dim DataEstado As DataAsientoEstado = data.ResultAddApuntes.Estados.Items(cSynchro)
                        If DataEstado.Estado = -1 Then
                            Dim filtro1 As New Filter
                            ' Each successful entry is deleted by its entry number within its own
                            ' fiscal year, because NAsiento alone is only unique per year.
                            filtro1.Add(New NumberFilterItem("NAsiento", DataEstado.NAsiento))
                            Dim data2 As New DiarioContable.DataDeleteWhereFilter(DataEstado.IDEjercicio, filtro1)
                            ProcessServer.ExecuteTask(Of DiarioContable.DataDeleteWhereFilter, Boolean)(AddressOf DiarioContable.DeleteWhereFilter, data2, services)
                            ' The state objects are changed in place, so callers holding the same
                            ' DataResultadoAddApuntes see the entries as failed with the combined
                            ' message.
                            DataEstado.Estado = ResultadoADDApuntes.ErrorRestriccion
                            DataEstado.MensajeError = AdminData.GetMessageText(ParseFormatString("La Contabilización de Movimientos de Stock no se ha podido realizar:||", Environment.NewLine & cError))
                        End If
                    Next
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Delegates stock-movement posting to the ContabilizarMovimientos task.
    ''' </summary>
    Public Sub SincronizarContaMovimientos(ByVal UpdateData() As StockUpdateData, ByVal services As ServiceProvider) Implements IStockInventarioPermanente.SincronizarContaMovimientos
        ProcessServer.ExecuteTask(Of StockUpdateData())(AddressOf ContabilizarMovimientos, UpdateData, services)
    End Sub

    ''' <summary>
    ''' Posts each movement line separately: one simulation and one write per line. A Nothing or
    ''' empty array does nothing, and the returned states are not examined here.
    ''' </summary>
    <Task()> _
    Public Shared Sub ContabilizarMovimientos(ByVal UpdateData() As StockUpdateData, ByVal services As ServiceProvider)
        Dim objParam As ParametroGeneral = services.GetService(Of ParametroGeneral)()
        If objParam.GestionInventarioPermanente Then
            If Not UpdateData Is Nothing AndAlso UpdateData.Count > 0 Then
                For Each stockUpdate As StockUpdateData In UpdateData
                    ' Only updates in the Actual state with a positive movement-line ID are
                    ' posted; all other updates are skipped silently.
                    If stockUpdate.Estado = EstadoStock.Actual Then
                        Dim idLinea As Integer = stockUpdate.IDLineaMovimiento
                        If idLinea > 0 Then
                            ' The movement-line posting type selects which kind of entry
                            ' PrcContabilizacionMovtoStocks simulates for this single line.
                            Dim DataSimulacion As New DataSimulacionContableInfoStocks(enumTipoContabilizacion.eTipoContabLineaMovtoStock, New Integer() {idLinea})
                            Dim dataPrcContab As New DataPrcContabilizacionStocks(DataSimulacion)
                            Dim resultSimulacion As ResultContabilizacion = CType(ProcessServer.RunProcess(GetType(PrcContabilizacionMovtoStocks), dataPrcContab), ResultContabilizacion)
                            ' A simulation that returns no rows produces no write call, so a line
                            ' with nothing to post leaves no trace.
                            If Not resultSimulacion Is Nothing AndAlso _
                                Not resultSimulacion.Asientos Is Nothing AndAlso _
                                resultSimulacion.Asientos.Rows.Count > 0 Then
                                Dim data_Asiento As New DataPrcAddApuntes(resultSimulacion.Asientos, resultSimulacion.Analitica, False)
                                Dim resut_ADDApuntes As DataResultadoAddApuntes = CType(ProcessServer.RunProcess(GetType(PrcAddApuntesMovtoStocks), data_Asiento), DataResultadoAddApuntes)
                            End If
                        End If

                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Delegates raw-material exit posting to the ContabilizarSalidasMP task.
    ''' </summary>
    Public Sub SincronizarContaSalidaMP(ByVal UpdateData() As StockUpdateData, ByVal services As ServiceProvider) Implements IStockInventarioPermanente.SincronizarContaSalidaMP
        ProcessServer.ExecuteTask(Of StockUpdateData())(AddressOf ContabilizarSalidasMP, UpdateData, services)
    End Sub

    ''' <summary>
    ''' Same per-line loop as ContabilizarMovimientos, but simulated as raw-material exits. The
    ''' simulation result also carries production quantities, which are passed on to the write step.
    ''' </summary>
    <Task()> _
    Public Shared Sub ContabilizarSalidasMP(ByVal UpdateData() As StockUpdateData, ByVal services As ServiceProvider)
        Dim objParam As ParametroGeneral = services.GetService(Of ParametroGeneral)()
        If objParam.GestionInventarioPermanente Then
            If Not UpdateData Is Nothing AndAlso UpdateData.Count > 0 Then
                For Each stockUpdate As StockUpdateData In UpdateData
                    If stockUpdate.Estado = EstadoStock.Actual Then
                        Dim idLinea As Integer = stockUpdate.IDLineaMovimiento
                        If idLinea > 0 Then
                            Dim DataSimulacion As New DataSimulacionContableInfoStocks(enumTipoContabilizacion.eTipoContabLineaSalidaMP, New Integer() {idLinea})
                            Dim dataPrcContab As New DataPrcContabilizacionStocks(DataSimulacion)
                            ' The result is cast to the route-control result type, because its
                            ' lstProduccionCantidad list is needed when the entry is built below.
                            Dim resultSimulacion As ResultContabilizacionOFControl = CType(ProcessServer.RunProcess(GetType(PrcContabilizacionMovtoStocks), dataPrcContab), ResultContabilizacionOFControl)
                            If Not resultSimulacion Is Nothing AndAlso _
                                Not resultSimulacion.Asientos Is Nothing AndAlso _
                                resultSimulacion.Asientos.Rows.Count > 0 Then
                                ' The route-control payload is written through the stock-movement
                                ' add-apuntes process, so the production quantities travel with
                                ' the entry rows.
                                Dim data_Asiento As New DataPrcAddApuntesOFControl(resultSimulacion.Asientos, resultSimulacion.Analitica, resultSimulacion.lstProduccionCantidad, False)
                                Dim resut_ADDApuntes As DataResultadoAddApuntes = CType(ProcessServer.RunProcess(GetType(PrcAddApuntesMovtoStocks), data_Asiento), DataResultadoAddApuntes)
                            End If
                        End If
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Delegates finished-product entry posting to the ContabilizarEntradaPT task.
    ''' </summary>
    Public Sub SincronizarContaEntradaPT(ByVal UpdateData() As StockUpdateData, ByVal services As ServiceProvider) Implements IStockInventarioPermanente.SincronizarContaEntradaPT
        ProcessServer.ExecuteTask(Of StockUpdateData())(AddressOf ContabilizarEntradaPT, UpdateData, services)
    End Sub

    ''' <summary>
    ''' Same per-line loop as ContabilizarSalidasMP, with the finished-product posting type
    ''' selecting the kind of entry simulated.
    ''' </summary>
    <Task()> _
    Public Shared Sub ContabilizarEntradaPT(ByVal UpdateData() As StockUpdateData, ByVal services As ServiceProvider)
        Dim objParam As ParametroGeneral = services.GetService(Of ParametroGeneral)()
        If objParam.GestionInventarioPermanente Then
            If Not UpdateData Is Nothing AndAlso UpdateData.Count > 0 Then
                For Each stockUpdate As StockUpdateData In UpdateData
                    If stockUpdate.Estado = EstadoStock.Actual Then
                        Dim idLinea As Integer = stockUpdate.IDLineaMovimiento
                        If idLinea > 0 Then
                            Dim DataSimulacion As New DataSimulacionContableInfoStocks(enumTipoContabilizacion.eTipoContabLineaEntradaPT, New Integer() {idLinea})
                            Dim dataPrcContab As New DataPrcContabilizacionStocks(DataSimulacion)
                            Dim resultSimulacion As ResultContabilizacionOFControl = CType(ProcessServer.RunProcess(GetType(PrcContabilizacionMovtoStocks), dataPrcContab), ResultContabilizacionOFControl)
                            If Not resultSimulacion Is Nothing AndAlso _
                                Not resultSimulacion.Asientos Is Nothing AndAlso _
                                resultSimulacion.Asientos.Rows.Count > 0 Then
                                Dim data_Asiento As New DataPrcAddApuntesOFControl(resultSimulacion.Asientos, resultSimulacion.Analitica, resultSimulacion.lstProduccionCantidad, False)
                                Dim resut_ADDApuntes As DataResultadoAddApuntes = CType(ProcessServer.RunProcess(GetType(PrcAddApuntesMovtoStocks), data_Asiento), DataResultadoAddApuntes)
                            End If
                        End If
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Expects a Hashtable with an "IDOrdenRuta" array and a "Fecha" date. A Nothing or empty table
    ''' does nothing. The IDs are copied into an Integer array of the same length: for example, 3
    ''' IDs give an upper bound of 2, which is 3 elements.
    ''' </summary>
    Public Sub SincronizarContaOFControl(ByVal data As System.Collections.Hashtable, ByVal services As ServiceProvider) Implements IStockInventarioPermanente.SincronizarContaOFControl
        If Not data Is Nothing AndAlso data.Count > 0 Then
            Dim aids(CInt(data("IDOrdenRuta").Length - 1)) As Integer
            data("IDOrdenRuta").CopyTo(aids, 0)
            Dim data1 As New DataContabOFControl(aids, CDate(data("Fecha")))
            ProcessServer.ExecuteTask(Of DataContabOFControl)(AddressOf ContabilizarOFControl, data1, services)
        End If
    End Sub

    ''' <summary>
    ''' Serializable carrier for route-control posting: the route IDs to post together and the date
    ''' of the production report.
    ''' </summary>
    <Serializable()> _
    Public Class DataContabOFControl
        Public IDOrdenRuta() As Integer
        Public FechaParte As Date

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal IDOrdenRuta() As Integer, ByVal FechaParte As Date)
            Me.New()
            Me.IDOrdenRuta = IDOrdenRuta
            Me.FechaParte = FechaParte
        End Sub

    End Class

    ''' <summary>
    ''' Posts all the given routes in one simulation, with the entry date taken from the report date
    ''' rather than from today. The write goes through the route-control add-apuntes process.
    ''' Nothing is done when perpetual inventory is off.
    ''' </summary>
    <Task()> _
    Public Shared Sub ContabilizarOFControl(ByVal data As DataContabOFControl, ByVal services As ServiceProvider)
        Dim objParam As ParametroGeneral = services.GetService(Of ParametroGeneral)()
        If objParam.GestionInventarioPermanente Then
            Dim DataSimulacion As New DataSimulacionContableInfoOFControl(enumTipoContabilizacion.eTipoContabOFControl, data.IDOrdenRuta)
            ' FechaApunte must be set before the process data is built, because the simulation
            ' takes its entry date from this value.
            DataSimulacion.FechaApunte = data.FechaParte
            Dim dataPrcContab As New DataPrcContabilizacionOFControl(DataSimulacion)
            Dim resultSimulacion As ResultContabilizacionOFControl = CType(ProcessServer.RunProcess(GetType(PrcContabilizacionOFControl), dataPrcContab), ResultContabilizacionOFControl)
            If Not resultSimulacion Is Nothing AndAlso _
                Not resultSimulacion.Asientos Is Nothing AndAlso _
                resultSimulacion.Asientos.Rows.Count > 0 Then
                ' Entries are written only if the simulation produced rows, and the production
                ' quantities are passed along with them.
                Dim data_Asiento As New DataPrcAddApuntesOFControl(resultSimulacion.Asientos, resultSimulacion.Analitica, resultSimulacion.lstProduccionCantidad, False)
                Dim resut_ADDApuntes As DataResultadoAddApuntes = CType(ProcessServer.RunProcess(GetType(PrcAddApuntesOFControl), data_Asiento), DataResultadoAddApuntes)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Serializable carrier for order-closing posting: one order ID and its closing date.
    ''' </summary>
    <Serializable()> _
    Public Class DataContabOFCierre
        Public IDOrden As Integer
        Public FechaCierre As Date

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal IDOrden As Integer, ByVal FechaCierre As Date)
            Me.New()
            Me.IDOrden = IDOrden
            Me.FechaCierre = FechaCierre
        End Sub

    End Class

    ''' <summary>
    ''' Posts the closing entries for a single order dated at FechaCierre, wrapping that order in a
    ''' one-element array for the simulation. Nothing is done when perpetual inventory is off.
    ''' </summary>
    <Task()> _
    Public Shared Sub ContabilizarOFCierre(ByVal data As DataContabOFCierre, ByVal services As ServiceProvider)
        Dim objParam As ParametroGeneral = services.GetService(Of ParametroGeneral)()
        If objParam.GestionInventarioPermanente Then
            Dim DataSimulacion As New DataSimulacionContableInfoOFCierre(enumTipoContabilizacion.eTipoContabOFCierre, New Integer() {data.IDOrden})
            DataSimulacion.FechaApunte = data.FechaCierre
            Dim dataPrcContab As New DataPrcContabilizacionOFCierre(DataSimulacion)
            Dim resultSimulacion As ResultContabilizacionOFCierre = CType(ProcessServer.RunProcess(GetType(PrcContabilizacionOFCierre), dataPrcContab), ResultContabilizacionOFCierre)
            If Not resultSimulacion Is Nothing AndAlso _
                Not resultSimulacion.Asientos Is Nothing AndAlso _
                resultSimulacion.Asientos.Rows.Count > 0 Then
                Dim data_Asiento As New DataPrcAddApuntesOFCierre(resultSimulacion.Asientos, resultSimulacion.Analitica, False)
                Dim resut_ADDApuntes As DataResultadoAddApuntes = CType(ProcessServer.RunProcess(GetType(PrcAddApuntesOFCierre), data_Asiento), DataResultadoAddApuntes)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Serializable wrapper for the add-apuntes result checked by
    ''' ValidarContaAsientosCompletosStock, which may change the states it holds in place.
    ''' </summary>
    <Serializable()> _
    Public Class DataValidarAsientosCompletosStock
        Public ResultAddApuntes As DataResultadoAddApuntes
        Public Sub New(ByVal ResultAddApuntes As DataResultadoAddApuntes)
            Me.ResultAddApuntes = ResultAddApuntes
        End Sub
    End Class

End Class
