' Applies one production report to its manufacturing order, with all string comparisons in this
' file case-insensitive. CrearControlProduccion must run first: it builds the shared
' DataControlProduccion by loading the order header, the report's route operation, the first and
' last operation flags, the report's existing control-structure rows and one reserved movement
' number. ActualizarStockProduccion then runs a fixed chain of steps on that object inside one
' transaction: order start date and state, material issues, finished-product receipts, route
' operation quantities (good, rejected, doubtful), order totals, saving, and closing. Doubtful
' handling walks from the report's operation up through parent operations, creates or reuses
' out-of-process operations and creates or updates internal incidents for them. When permanent
' inventory is enabled, the entry and issue logs and the touched operations are handed to an
' accounting component after the commit.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Partial Public Class StockControlProduccion


#Region " DataClass "

    ''' <summary>
    ''' Serializable carrier that pairs a production report row with a set of BdgVinoEstructura
    ''' rows; the empty constructor leaves both fields Nothing.
    ''' </summary>
    <Serializable()> _
    Public Class DataCrearEnlcBdg
        Public DrOFCtrl As DataRow ' fila que referencia al parte de producción
        Public DtBdgVinoEst As DataTable 'select sobre la tabla BdgVinoEstructura para ese componente-artículo

        Public Sub New()

        End Sub

        Public Sub New(ByVal DrOFCtrl As DataRow, ByVal DtBdgVinoEst As DataTable)
            Me.DrOFCtrl = DrOFCtrl
            Me.DtBdgVinoEst = DtBdgVinoEst
        End Sub

    End Class

    ''' <summary>
    ''' Argument bundle for ActualizarStockSalidaMP and ActualizarStockEntradaPT. The constructor
    ''' taking NumRegsControlEstructuraIni suits the receipt path, which compares row counts against
    ''' it. The constructor taking Componente suits the issue path, where RowControl may be Nothing
    ''' and new control-structure rows are filled from the component's IDOrdenEstructura,
    ''' IDComponente and IDAlmacen.
    ''' </summary>
    Public Class DataActualizarStockOF
        Public EntradasSalidas As StockData()
        Public ControlProduc As DataControlProduccion
        ''' <summary>
        ''' Number of control-structure rows before the receipts are posted.
        ''' ActualizarStockEntradaPT compares the current count with it and sets it to -1 once the
        ''' given RowControl has been reused, so that later lot receipts go to new rows.
        ''' </summary>
        Public NumRegsControlEstructuraIni As Integer
        ''' <summary>
        ''' Existing control-structure row to overwrite with the movement data. In the issue path
        ''' Nothing means a new row is built for each stock line.
        ''' </summary>
        Public RowControl As DataRow
        Public Componente As DataRow

        Public Sub New( _
            ByVal RowControl As DataRow, _
            ByVal EntradasSalidas As StockData(), _
            ByVal ControlProduccion As DataControlProduccion, _
            ByVal NumRegsControlEstructuraIni As Integer _
        )
            Me.RowControl = RowControl
            Me.EntradasSalidas = EntradasSalidas
            Me.ControlProduc = ControlProduccion
            Me.NumRegsControlEstructuraIni = NumRegsControlEstructuraIni
        End Sub

        Public Sub New( _
            ByVal RowControl As DataRow, _
            ByVal EntradasSalidas As StockData(), _
            ByVal ControlProduccion As DataControlProduccion, _
            ByVal Componente As DataRow _
            )
            Me.RowControl = RowControl
            Me.EntradasSalidas = EntradasSalidas
            Me.ControlProduc = ControlProduccion
            Me.Componente = Componente
        End Sub

    End Class

    ''' <summary>
    ''' Input for ActualizarIncidenciaInterna. The quantity deltas come from the Current minus
    ''' Original versions of the route row's columns, and DifDudosas is subtracted from the
    ''' recovered quantity; it defaults to 0.
    ''' </summary>
    Public Class DataActualizarIncidenciaInterna
        Public OperacionFueraProceso As DataRow
        Public DifDudosas As Double

        Public Sub New(ByVal OperacionFueraProceso As DataRow, Optional ByVal DifDudosas As Double = 0)
            Me.OperacionFueraProceso = OperacionFueraProceso
            Me.DifDudosas = DifDudosas
        End Sub

    End Class

    ''' <summary>
    ''' Input for ActualizarIncidenciaInternaPorDudosas and NuevaIncidenciaInterna. OperacionOrigen
    ''' is the in-process operation that sent pieces to doubtful; callers walking upward pass
    ''' Nothing, and that stops any new incident from being created for them.
    ''' </summary>
    Public Class DataActualizarIncidencias
        Public OperacionFueraProceso As DataRow
        Public OperacionOrigen As DataRow
        Public ControlProduccion As DataControlProduccion

        Public Sub New(ByVal OperacionFueraProceso As DataRow, ByVal OperacionOrigen As DataRow, ByVal ControlProduccion As DataControlProduccion)
            Me.OperacionFueraProceso = OperacionFueraProceso
            Me.OperacionOrigen = OperacionOrigen
            Me.ControlProduccion = ControlProduccion
        End Sub

    End Class

#End Region

#Region " Nuevas Tareas "

    ''' <summary>
    ''' Builds the shared context for one report, or returns Nothing when the report row is Nothing.
    ''' The order's ParamTerminado and ParamMaterial are read before GetRowOperacion runs, because
    ''' GetRowOperacion tests ParametrizacionEntradaPT to decide on doubtful handling.
    ''' </summary>
    <Task()> Public Shared Function CrearControlProduccion(ByVal OFControl As DataRow, ByVal services As ServiceProvider) As DataControlProduccion
        If Not OFControl Is Nothing Then
            Dim data As New DataControlProduccion(OFControl)
            ' Data acces IdOrden
            Dim oOrden As New OrdenFabricacion
            Dim dtOrden As DataTable = oOrden.SelOnPrimaryKey(data.IDOrden)
            If dtOrden.Rows.Count > 0 Then
                ' All later steps change this header row in memory. Grabar and CerrarOF save its
                ' table.
                data.OrdenHeaderRow = dtOrden.Rows(0)
                data.ParametrizacionEntradaPT = data.OrdenHeaderRow("ParamTerminado")
                data.ParametrizacionSalidaMP = data.OrdenHeaderRow("ParamMaterial")
            Else
                ApplicationService.GenerateError("La Orden de Fabricación {0} no existe.", Quoted(data.IDOrden))
            End If
            ' Buscamos la fila del parte de mano de obra.
            ProcessServer.ExecuteTask(Of DataControlProduccion)(AddressOf GetRowOperacion, data, services)

            ' Needs data.Secuencia and data.IDOrden from the report, and sets the flags that
            ' ComprobarSalidaMateriales, EntradaProductoTerminado and
            ' CambioEstadoPorPrimeraOperacion read.
            ProcessServer.ExecuteTask(Of DataControlProduccion)(AddressOf EsPrimeraUltimaOperacion, data, services)

            ' Every control-structure row already linked to this report. The stock tasks reuse or
            ' append rows here, and Grabar saves the table.
            data.ControlEstructura = New OFControlEstructura().Filter(New NumberFilterItem("IDOFControl", OFControl("IDOFControl")))

            ' One movement number is reserved per report and passed to every issue and receipt
            ' built in ActualizarStockSalidaMP and ActualizarStockEntradaPT, so all of them share
            ' it.
            data.NumeroMovimiento = ProcessServer.ExecuteTask(Of Object, Integer)(AddressOf ProcesoStocks.NuevoNumeroMovimiento, Nothing, services)

            Dim dtOFCtrl As DataTable = New OFControl().Filter(New NumberFilterItem("IDOrden", OFControl("IDOrden")))
            ' Number of reports the order has in the database. EstablecerFechaInicioOrden treats 0
            ' as the order's first report, and 1 together with a deletion as the removal of its
            ' only report.
            data.NumeroDePartesOrden = dtOFCtrl.Rows.Count

            Return data
        End If
    End Function

    ''' <summary>
    ''' Loads the report's route operation into data.Operacion when the report has an IDOrdenRuta;
    ''' otherwise data.Operacion is left untouched.
    ''' </summary>
    <Task()> Public Shared Sub GetRowOperacion(ByVal data As DataControlProduccion, ByVal services As ServiceProvider)
        If Length(data.OFControl("IDOrdenRuta")) > 0 Then
            ' Buscamos el registro de Orden de Ruta al que pertenece el parte de control de producción
            Dim dtOrdRuta As DataTable = New OrdenRuta().SelOnPrimaryKey(data.OFControl("IDOrdenRuta"))
            If dtOrdRuta.Rows.Count > 0 Then
                data.Operacion = dtOrdRuta.Rows(0)
                ' Doubtful handling turns on only for a child operation (one with a parent) that
                ' is out of process, and only when finished product is not received per order.
                If Length(data.Operacion("IDOrdenRutaPadre")) > 0 _
                        AndAlso CType(data.Operacion("FueraProceso"), Boolean) _
                        AndAlso Not data.ParametrizacionEntradaPT = enumofParametrosEntrada.EntradaPorOF Then
                    data.GestionDudosas = True
                    ' The doubtful increment is the negated sum of good and rejected: 3 good and 1
                    ' rejected give IncQDudosa = -4, and likewise in production units.
                    data.IncQDudosa = -(data.IncQBuena + data.IncQRechazada)
                    data.IncQDudosaUDProduccion = -(data.IncQBuenaUDProduccion + data.IncQRechazadaUDProduccion)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Both flags start False and are set by comparing the report's sequence with the lowest and
    ''' highest sequence among the order's operations marked ControlProduccion. Sequences 10, 20, 30
    ''' and a report at 10 give first True and last False. A single controlled operation makes both
    ''' True. A report on an operation outside that set matches neither end unless its sequence
    ''' equals one of them.
    ''' </summary>
    <Task()> Public Shared Sub EsPrimeraUltimaOperacion(ByVal data As DataControlProduccion, ByVal services As ServiceProvider)
        data.EsPrimeraOperacion = False
        data.EsUltimaOperacion = False
        Dim ft As New Filter
        ft.Add(New NumberFilterItem("IDOrden", data.IDOrden))
        ft.Add(New BooleanFilterItem("ControlProduccion", True))
        Dim dt As DataTable = New OrdenRuta().Filter(ft)
        If dt.Rows.Count > 0 Then
            Dim dv As New DataView(dt)
            If dv.Count > 0 Then
                dv.Sort = "Secuencia ASC"
                data.EsPrimeraOperacion = data.Secuencia = dv(0).Row("Secuencia")

                dv.Sort = "Secuencia DESC"
                data.EsUltimaOperacion = data.Secuencia = dv(0).Row("Secuencia")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs the update steps in an order that later steps depend on. SalidaMateriales sets
    ''' QIniciada and the state. EntradaProductoTerminado fills EntradaLog and raises QFabricada.
    ''' ActualizarOperaciones updates the route rows. Grabar saves header, report and structures.
    ''' CerrarOF reads the QFabricada set earlier and saves the header again. All of this happens
    ''' between BeginTx and CommitTx; the permanent-inventory accounting after the commit runs
    ''' outside that transaction.
    ''' </summary>
    <Task()> Public Shared Function ActualizarStockProduccion(ByVal data As DataControlProduccion, ByVal services As ServiceProvider) As ControlProduccionUpdateData
        AdminData.BeginTx()
        ProcessServer.ExecuteTask(Of DataControlProduccion)(AddressOf EstablecerFechaInicioOrden, data, services)
        ProcessServer.ExecuteTask(Of DataControlProduccion)(AddressOf SalidaMateriales, data, services)
        ProcessServer.ExecuteTask(Of DataControlProduccion)(AddressOf EntradaProductoTerminado, data, services)
        ProcessServer.ExecuteTask(Of DataControlProduccion)(AddressOf ActualizarOperaciones, data, services)
        ProcessServer.ExecuteTask(Of DataControlProduccion)(AddressOf ActualizarOFRechDud, data, services)
        ProcessServer.ExecuteTask(Of DataControlProduccion)(AddressOf Grabar, data, services)
        ProcessServer.ExecuteTask(Of DataControlProduccion)(AddressOf CerrarOF, data, services)
        AdminData.CommitTx(True)


        ' Read from the service provider, so the permanent-inventory setting is the one held by
        ' the current services, not a freshly loaded parameter.
        Dim oParameter As ParametroGeneral = services.GetService(Of Cyrinex.Expertis.Business.General.ParametroGeneral)()

        If oParameter.GestionInventarioPermanente Then

            Dim Result As ControlProduccionUpdateData = _
            ProcessServer.ExecuteTask(Of DataControlProduccion, ControlProduccionUpdateData) _
            (AddressOf PrepararInformacionUpdateData, data, services)

            ' The accounting component is created from an assembly and class name pair. If
            ' creation yields Nothing, no accounting sync runs and the update result is still
            ' returned.
            Dim StockInventariosAN As New ProcesoStocks.DataCreateIStockClass(InventariosPermanentes.ENSAMBLADO_INV_PERMANENTE_STOCKS, InventariosPermanentes.CLASE_INV_PERMANENTE_STOCKS)

            Dim oIstockInventarios As IStockInventarioPermanente _
                                = ProcessServer.ExecuteTask(Of ProcesoStocks.DataCreateIStockClass, IStockInventarioPermanente) _
                                 (AddressOf ProcesoStocks.CreateIStockInventarios, StockInventariosAN, services)


            If Not oIstockInventarios Is Nothing Then

                ' Material issues are sent before finished-product receipts, both taken from the
                ' logs built by the stock tasks.
                oIstockInventarios.SincronizarContaSalidaMP(Result.Salidas, services)

                oIstockInventarios.SincronizarContaEntradaPT(Result.Entradas, services)

                ' OperacionesContablizar is filled only by ActualizarOperacionesParte, and only
                ' under permanent inventory, so reports handled through rejections or doubtful
                ' quantities send no operations here.
                If Not data.OperacionesContablizar Is Nothing AndAlso data.OperacionesContablizar.Rows.Count > 0 Then
                    ' Operaciones distintas a contabilizar
                    Dim arrOperaciones As Object() = data.OperacionesContablizar.AsEnumerable.Select(Function(d) d.Item("IDOrdenRuta")).Distinct.ToArray


                    Dim htblIdComponenteCoste As Hashtable

                    htblIdComponenteCoste = New Hashtable

                    ' The accounting call reads the operation IDs under "IDOrdenRuta" and the
                    ' report's production date under "Fecha".
                    htblIdComponenteCoste("IDOrdenRuta") = arrOperaciones
                    htblIdComponenteCoste("Fecha") = data.FechaProduccion


                    oIstockInventarios.SincronizarContaOFControl(htblIdComponenteCoste, services)

                End If
            End If

            Return Result

        Else

            ' Without permanent inventory the result only packages the saved tables and logs.
            Dim Result As ControlProduccionUpdateData = _
             ProcessServer.ExecuteTask(Of DataControlProduccion, ControlProduccionUpdateData) _
             (AddressOf PrepararInformacionUpdateData, data, services)

            Return Result
        End If


    End Function

    ''' <summary>
    ''' Sets or clears the order's real start date from the number of existing reports. The state
    ''' reset in CambioEstadoPorPrimeraOperacion relies on this running before it.
    ''' </summary>
    <Task()> Public Shared Sub EstablecerFechaInicioOrden(ByVal data As DataControlProduccion, ByVal services As ServiceProvider)
        If data Is Nothing Then Exit Sub
        ' Si es el primer parte la fecha de inicio de la orden se pone a la fecha del parte.
        If data.NumeroDePartesOrden = 0 Then
            ' First report of the order: the start date becomes the report's production date.
            data.OrdenHeaderRow("FechaInicioReal") = data.FechaProduccion
        ElseIf data.NumeroDePartesOrden = 1 AndAlso data.EsBorrado AndAlso Not data.GestionRechazadas AndAlso Not data.GestionDudosas Then
            ' Se ha borrado el último parte de producción:
            data.OrdenHeaderRow("FechaInicioReal") = DBNull.Value
        End If
    End Sub

    ''' <summary>
    ''' The state change runs on every report, whether or not materials are issued. The issue
    ''' decision is stored on data so later steps can read it.
    ''' </summary>
    <Task()> Public Shared Sub SalidaMateriales(ByVal data As DataControlProduccion, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DataControlProduccion)(AddressOf CambioEstadoPorPrimeraOperacion, data, services)

        data.SalidaMateriales = ProcessServer.ExecuteTask(Of DataControlProduccion, Boolean)(AddressOf ComprobarSalidaMateriales, data, services)

        If data.SalidaMateriales Then ProcessServer.ExecuteTask(Of DataControlProduccion)(AddressOf DescuentoMateriales, data, services)

    End Sub

    ''' <summary>
    ''' Acts only on the order's first controlled operation.
    ''' </summary>
    <Task()> Public Shared Sub CambioEstadoPorPrimeraOperacion(ByVal data As DataControlProduccion, ByVal services As ServiceProvider)
        If data.EsPrimeraOperacion Then
            ' Si la orden no está completa se incrementa la cantidad iniciada
            If Not data.OFCompleta Then
                ' QIniciada grows by the good quantity only while the order is not marked
                ' complete.
                data.OrdenHeaderRow("QIniciada") += data.IncQBuena
            End If

            ' El estado de la orden pasa a “Iniciada” si el estado aún se encuentra en “Reservada”, “Revisada” o “Lanzada”
            If data.OrdenHeaderRow("Estado") = enumofEstado.Reservada OrElse data.OrdenHeaderRow("Estado") = enumofEstado.Revisada OrElse data.OrdenHeaderRow("Estado") = enumofEstado.Lanzada Then
                data.OrdenHeaderRow("Estado") = enumofEstado.Iniciada
            ElseIf data.OrdenHeaderRow("FechaInicioReal") Is DBNull.Value Then
                data.OrdenHeaderRow("Estado") = enumofEstado.Reservada
            End If
        End If
    End Sub

    ''' <summary>
    ''' Decides whether this report issues materials from the order's ParamMaterial, the first and
    ''' last flags and OFCompleta. An out-of-process operation never issues and returns False.
    ''' </summary>
    <Task()> Public Shared Function ComprobarSalidaMateriales(ByVal data As DataControlProduccion, ByVal services As ServiceProvider) As Boolean
        Dim bSalidaMateriales As Boolean = False
        If Not data.Operacion("FueraProceso") Then

            '       Parametrizaciones posibles de la salida de material:
            '           1) Salida de material en la primera operación: ParamMaterial=1
            '           2) Salida de material última operación: ParamMaterial=2
            '           3) Salida de material en cada una de las entregas parciales de partes: ParamMaterial=3
            '           5) Salida de material en la primera operación, orden completa: ParamMaterial=5
            '       Por otra parte las entradas de producto terminado pueden tener las siguientes parametrizaciones:
            '           1) Entrada de PT en la última operación en cada una de las entregas parciales de partes: ParamTerminado=1
            '           2) Entrada de PT en la última operación, sólo si el lote se ha consumido totalmente: ParamTerminado=2

            ' El consumo de materiales en la primera operación se produce cuando:
            ' 1) OrdRuta.Secuencia = MIN(OrdRuta.Secuencia) AND la orden no está completa AND PARAMPROD.ParamMaterial = 1
            ' 5) OrdRuta.Secuencia = MIN(OrdRuta.Secuencia) AND la orden está completa AND PARAMPROD.ParamMaterial = 5
            If data.EsPrimeraOperacion Then
                ' First operation: on a complete order only SalidaPrimeraOperacionConLoteCompleto
                ' issues; on an incomplete order only SalidaPrimeraOperacion does.
                If data.OFCompleta And data.ParametrizacionSalidaMP = enumofParametrosSalida.SalidaPrimeraOperacionConLoteCompleto Then
                    bSalidaMateriales = True
                ElseIf Not data.OFCompleta Then
                    bSalidaMateriales = data.ParametrizacionSalidaMP = enumofParametrosSalida.SalidaPrimeraOperacion
                End If
            End If

            ' 3) En el caso de que se parametrice que las salidas se imputen en cada parte de producción
            If data.ParametrizacionSalidaMP = enumofParametrosSalida.SalidaMaterialConParteControl AndAlso Not data.OFCompleta Then
                bSalidaMateriales = True
            Else
                ' The last-operation rule applies only if the first-operation rule did not already
                ' decide True.
                If data.EsUltimaOperacion And Not bSalidaMateriales Then
                    ' 2) TODAS: Salida de material por última operación
                    bSalidaMateriales = data.ParametrizacionSalidaMP = enumofParametrosSalida.SalidaUltimaOperacion
                End If
                ' 5) Salida de material en la primera operación, orden completa
                If data.ParametrizacionSalidaMP = enumofParametrosSalida.SalidaPrimeraOperacionConLoteCompleto And data.OFCompleta Then bSalidaMateriales = True
                ' Complete orders end up issuing only under SalidaPrimeraOperacionConLoteCompleto.
                ' For example, SalidaUltimaOperacion at the last operation of a complete order is
                ' first set True and then reset to False here.
                If data.ParametrizacionSalidaMP <> enumofParametrosSalida.SalidaPrimeraOperacionConLoteCompleto And data.OFCompleta Then bSalidaMateriales = False
            End If
        End If

        Return bSalidaMateriales
    End Function

    ''' <summary>
    ''' Receives finished product at the last operation under per-report entry, and under per-order
    ''' entry either at the last operation or whenever the order is complete.
    ''' </summary>
    <Task()> Public Shared Sub EntradaProductoTerminado(ByVal data As DataControlProduccion, ByVal services As ServiceProvider)

        If (data.EsUltimaOperacion And data.ParametrizacionEntradaPT = enumofParametrosEntrada.EntradaPorParte) _
            OrElse (data.ParametrizacionEntradaPT = enumofParametrosEntrada.EntradaPorOF And data.OFCompleta) _
            OrElse (data.EsUltimaOperacion And data.ParametrizacionEntradaPT = enumofParametrosEntrada.EntradaPorOF) Then
            '       Las entradas de producto terminado pueden tener las siguientes parametrizaciones:
            '           1) Entrada de PT en la última operación en cada una de las entregas parciales de partes: ParamTerminado=1
            '           2) Entrada de PT en la última operación, sólo si el lote se ha consumido totalmente: ParamTerminado=2

            If data.IncQBuena2 <> 0 OrElse data.IncQBuena <> 0 Then
                '   Creamos entrada positiva
                ProcessServer.ExecuteTask(Of DataControlProduccion)(AddressOf EntradaPT, data, services)
            End If

            ' QFabricada grows by the good quantity only when the receipt produced log lines, so a
            ' receipt with nothing posted leaves it unchanged.
            If Not data.EntradaLog Is Nothing AndAlso data.EntradaLog.Length > 0 Then
                ' La cantidad fabricada se actualiza con la fórmula:
                '   OrdenFabricacion.QFabricada = OrdenFabricacion.QFabricada + NQBuena
                data.OrdenHeaderRow("QFabricada") += data.IncQBuena
            End If

        End If

    End Sub

    ''' <summary>
    ''' Adds the report's rejected and doubtful increments to the order totals. Doubtful quantities
    ''' count only at the last operation under per-report entry, or when OFCompletaOrigen is set.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarOFRechDud(ByVal data As DataControlProduccion, ByVal services As ServiceProvider)
        If data.GestionRechazadas Then
            ' La cantidad rechazada de la OF se incrementa en la cantidad
            ' rechazada del parte de producción
            data.OrdenHeaderRow("QRechazada") += data.IncQRechazada
        End If
        If data.GestionDudosas AndAlso ((data.ParametrizacionEntradaPT = enumofParametrosEntrada.EntradaPorParte AndAlso data.EsUltimaOperacion) OrElse data.OFCompletaOrigen) Then
            ' La cantidad dudosa de la OF se incrementa en la cantidad
            ' dudosa del parte de producción
            data.OrdenHeaderRow("QDudosa") += data.IncQDudosa
        End If
    End Sub

    ''' <summary>
    ''' Marks the order Terminada when it is complete and CerrarOf is set, or, for an incomplete
    ''' order, when QFabricada has reached QFabricar and automatic closing is enabled. For example,
    ''' QFabricar 100 and QFabricada 100 after this report close the order only with
    ''' CierreAutomaticoOF on.
    ''' </summary>
    <Task()> Public Shared Sub CerrarOF(ByVal data As DataControlProduccion, ByVal services As ServiceProvider)
        ' An order already ended before this report had its closing posted then, as MCIERREOF leaves
        ' an ended order alone.
        Dim bTerminada As Boolean = (data.OrdenHeaderRow("Estado") = enumofEstado.Terminada)
        If data.OFCompleta Then
            If data.CerrarOf Then
                data.OrdenHeaderRow("Estado") = enumofEstado.Terminada
            End If
        ElseIf data.OrdenHeaderRow("QFabricada") >= data.OrdenHeaderRow("QFabricar") Then
            ' Parameters come from a new Parametro instance here, not from the service provider.
            Dim oparameter As New Parametro
            If oparameter.CierreAutomaticoOF Then
                data.OrdenHeaderRow("Estado") = enumofEstado.Terminada
            End If
        End If
        If data.OrdenHeaderRow("Estado") = enumofEstado.Terminada Then
            ' A finished order takes the report's FechaFin as its real end date.
            data.OrdenHeaderRow("FechaFinReal") = data.OFControl("FechaFin")

            ' Costs are recalculated from the order ID, and the four actual-cost columns are
            ' copied onto the header when a row comes back.
            Dim dt As DataTable = ProcessServer.ExecuteTask(Of Integer, DataTable)(AddressOf OrdenFabricacion.CalcularCostesOF, CInt(data.OrdenHeaderRow("IDOrden")), services)
            If dt.Rows.Count > 0 Then
                data.OrdenHeaderRow("CosteMatA") = dt.Rows(0)("CosteMatA")
                data.OrdenHeaderRow("CosteOpeA") = dt.Rows(0)("CosteOpeA")
                data.OrdenHeaderRow("CosteExtA") = dt.Rows(0)("CosteExtA")
                data.OrdenHeaderRow("CosteVarA") = dt.Rows(0)("CosteVarA")

            End If
            ' The header is saved again because the state, end date and costs changed after Grabar
            ' had already saved it.
            BusinessHelper.UpdateTable(data.OrdenHeaderRow.Table)

            ' Closing accounting posts only when this call moved the order into Terminada, using
            ' the end date just written.
            If Not bTerminada Then
                Dim cofinfo As New ProcesoOF.DataCOFCierre(CInt(data.OrdenHeaderRow("IDOrden")), CDate(data.OrdenHeaderRow("FechaFinReal")))
                ProcessServer.ExecuteTask(Of ProcesoOF.DataCOFCierre)(AddressOf ProcesoOF.ContabilizacionOFCierre, cofinfo, services)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Saves the changed in-memory tables in this order: order header, report, order structure when
    ''' one is set, and control structure. It writes inside the transaction opened by
    ''' ActualizarStockProduccion.
    ''' </summary>
    <Task()> Public Shared Sub Grabar(ByVal data As DataControlProduccion, ByVal services As ServiceProvider)
        BusinessHelper.UpdateTable(data.OrdenHeaderRow.Table)
        BusinessHelper.UpdateTable(data.OFControl.Table)

        ' Modificamos la tabla de estructura de control de producción de la OF:
        If Not data.OrdenEstructura Is Nothing Then
            BusinessHelper.UpdateTable(data.OrdenEstructura)
        End If

        If Not data.ControlEstructura Is Nothing Then
            BusinessHelper.UpdateTable(data.ControlEstructura)
        End If

    End Sub

    ''' <summary>
    ''' Packages the tables and logs left by the earlier steps. Entradas and Salidas hold whatever
    ''' the stock tasks appended and may be Nothing when none ran.
    ''' </summary>
    <Task()> Public Shared Function PrepararInformacionUpdateData(ByVal data As DataControlProduccion, ByVal services As ServiceProvider) As ControlProduccionUpdateData
        Dim Result As New ControlProduccionUpdateData
        Result.OrdenFabricacion = data.OrdenHeaderRow.Table
        Result.OFControl = data.OFControl.Table
        Result.OFControlEstructura = data.ControlEstructura
        Result.Entradas = data.EntradaLog
        Result.Salidas = data.SalidaLog
        Return Result
    End Function

    ''' <summary>
    ''' When an edited report changes its order or sequence, its control-structure rows no longer
    ''' match. Any row carrying a movement line blocks the change with an error. Otherwise every row
    ''' is deleted so that it can be rebuilt.
    ''' </summary>
    <Task()> Public Shared Sub InicializarOFControlEstructura(ByVal data As DataControlProduccion, ByVal services As ServiceProvider)
        If data.OFControl.RowState = DataRowState.Modified Then
            If Nz(data.OFControl("IDOrden"), Nothing) <> Nz(data.OFControl("IDOrden", DataRowVersion.Original), Nothing) _
                OrElse Nz(data.OFControl("Secuencia"), Nothing) <> Nz(data.OFControl("Secuencia", DataRowVersion.Original), Nothing) Then
                If data.ControlEstructura.Rows.Count > 0 Then
                    Dim dv As New DataView(data.ControlEstructura)
                    ' Keeps rows that have an IDLineaMovimiento, which the error message treats as
                    ' movements already generated.
                    dv.RowFilter = New IsNullFilterItem("IDLineaMovimiento", False).Compose(New AdoFilterComposer)
                    If dv.Count > 0 Then
                        ApplicationService.GenerateError("No se permite modificar el Nº de la orden o la secuencia. " & _
                           "La orden de fabricación {0} ya ha generado movimientos.", Quoted(data.OFControl("NOrden")))
                    Else
                        Dim ofcestrd As DataRow
                        For Each ofcestrd In data.ControlEstructura.Rows
                            ofcestrd.Delete()
                        Next
                    End If
                End If
            End If
        End If
        ' Runs in every case, so the default view is ordered by IDOrdenEstructura even when
        ' nothing was deleted.
        data.ControlEstructura.DefaultView.Sort = "IDOrdenEstructura"
    End Sub

    ''' <summary>
    ''' Posts each stock line as an outbound movement under the report's shared movement number and
    ''' appends the result to SalidaLog. With no RowControl, each line gets its own new
    ''' control-structure row, and RowControl is reset to Nothing afterwards so the next line also
    ''' gets a new one. With a RowControl given, every line overwrites that same row, so the last
    ''' line's values remain.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarStockSalidaMP(ByVal data As DataActualizarStockOF, ByVal services As ServiceProvider)
        For Each oStock As StockData In data.EntradasSalidas
            Dim oNDA As New DataNumeroMovimientoSinc(data.ControlProduc.NumeroMovimiento, oStock, True)
            Dim oSU As StockUpdateData = ProcessServer.ExecuteTask(Of DataNumeroMovimientoSinc, StockUpdateData)(AddressOf ProcesoStocks.Salida, oNDA, services)
            ' Decided per article: QMovimiento2 is written only when the article uses a second
            ' unit.
            Dim bUsaSegundaUnidad As Boolean = ProcessServer.ExecuteTask(Of String, Boolean)(AddressOf ProcesoComunes.AplicarSegundaUnidad, oStock.Articulo, services)
            ArrayManager.Copy(oSU, data.ControlProduc.SalidaLog)

            If data.RowControl Is Nothing Then
                data.RowControl = data.ControlProduc.ControlEstructura.NewRow
                ' New rows get an ID from the autonumber generator and are linked to this report
                ' and to the component's structure line and warehouse.
                data.RowControl("IDOFControlEstructura") = AdminData.GetAutoNumeric
                data.RowControl("IDOFControl") = data.ControlProduc.OFControl("IDOFControl")
                data.RowControl("IDOrdenEstructura") = data.Componente("IDOrdenEstructura")
                data.RowControl("IDComponente") = data.Componente("IDComponente")
                data.RowControl("IDAlmacen") = data.Componente("IDAlmacen")
                data.RowControl("QMovimiento") = oSU.CantidadMovimiento
                If bUsaSegundaUnidad Then data.RowControl("QMovimiento2") = oSU.CantidadMovimiento2

                ' A lot movement records its movement and line IDs. A material-only movement
                ' clears them, and any other state leaves those columns as they were.
                If oSU.Estado = EstadoStock.Lote Then
                    data.RowControl("IDMovimiento") = oSU.NumeroMovimiento
                    data.RowControl("IDLineaMovimiento") = oSU.IDLineaMovimiento
                ElseIf oSU.Estado = EstadoStock.Materia Then
                    data.RowControl("IDMovimiento") = DBNull.Value
                    data.RowControl("IDLineaMovimiento") = DBNull.Value
                End If

                data.ControlProduc.ControlEstructura.Rows.Add(data.RowControl)

                data.RowControl = Nothing
            Else
                data.RowControl("QMovimiento") = oSU.CantidadMovimiento
                If bUsaSegundaUnidad Then data.RowControl("QMovimiento2") = oSU.CantidadMovimiento2
                If oSU.Estado = EstadoStock.Lote Then
                    data.RowControl("IDMovimiento") = oSU.NumeroMovimiento
                    data.RowControl("IDLineaMovimiento") = oSU.IDLineaMovimiento
                ElseIf oSU.Estado = EstadoStock.Materia Then
                    data.RowControl("IDMovimiento") = DBNull.Value
                    data.RowControl("IDLineaMovimiento") = DBNull.Value
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Posts each stock line as an inbound movement under the shared movement number and appends it
    ''' to EntradaLog. For lot movements, the given RowControl is overwritten while the row count
    ''' still equals NumRegsControlEstructuraIni, or always when that baseline is 0. After the first
    ''' reuse the baseline is set to -1, so any further lot line adds a new row. With a baseline of
    ''' 3, the first lot line overwrites RowControl and the second adds a row. With a baseline of 0,
    ''' every lot line overwrites RowControl.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarStockEntradaPT(ByVal data As DataActualizarStockOF, ByVal services As ServiceProvider)
        Dim oSU As StockUpdateData
        For Each oStock As StockData In data.EntradasSalidas
            Dim oNDA As New DataNumeroMovimientoSinc(data.ControlProduc.NumeroMovimiento, oStock, True)
            oSU = ProcessServer.ExecuteTask(Of DataNumeroMovimientoSinc, StockUpdateData)(AddressOf ProcesoStocks.Entrada, oNDA, services)
            ArrayManager.Copy(oSU, data.ControlProduc.EntradaLog)

            If oSU.Estado = EstadoStock.Lote Then
                If data.ControlProduc.ControlEstructura.Rows.Count = data.NumRegsControlEstructuraIni _
                   OrElse data.NumRegsControlEstructuraIni = 0 Then
                    ' Es el copy
                    data.RowControl("IDMovimiento") = oSU.NumeroMovimiento
                    data.RowControl("IDLineaMovimiento") = oSU.IDLineaMovimiento
                    data.RowControl("QMovimiento") = oSU.CantidadMovimiento
                    ' QMovimiento2 is written only when the table has the column and the movement
                    ' returned a second quantity.
                    If data.RowControl.Table.Columns.Contains("QMovimiento2") Then
                        If Not oSU.CantidadMovimiento2 Is Nothing Then _
                            data.RowControl("QMovimiento2") = oStock.Cantidad2
                    End If
                    If data.NumRegsControlEstructuraIni <> 0 Then
                        data.NumRegsControlEstructuraIni = -1  ' significa que una vez que entra por el ELSE siempre va a ser false esta comprobación
                    End If

                Else
                    Dim drE As DataRow = data.ControlProduc.ControlEstructura.NewRow
                    drE("IDOFControlEstructura") = AdminData.GetAutoNumeric
                    drE("IDOFControl") = data.ControlProduc.OFControl("IDOFControl")
                    ' Extra receipt rows take the article from the context and the warehouse from
                    ' the order header, not from RowControl.
                    drE("IDComponente") = data.ControlProduc.IDArticulo
                    drE("IDAlmacen") = data.ControlProduc.OrdenHeaderRow("IDAlmacen")
                    drE("IDMovimiento") = oSU.NumeroMovimiento
                    drE("IDLineaMovimiento") = oSU.IDLineaMovimiento
                    drE("QMovimiento") = oSU.CantidadMovimiento
                    If drE.Table.Columns.Contains("QMovimiento2") Then
                        If Not oSU.CantidadMovimiento2 Is Nothing Then _
                            drE("QMovimiento2") = oSU.CantidadMovimiento2
                    End If
                    data.ControlProduc.ControlEstructura.Rows.Add(drE)
                End If
            Else
                ' Non-lot receipts keep no movement link on the reused row, only the quantities.
                data.RowControl("IDMovimiento") = DBNull.Value
                data.RowControl("IDLineaMovimiento") = DBNull.Value
                data.RowControl("QMovimiento") = oSU.CantidadMovimiento
                If data.RowControl.Table.Columns.Contains("QMovimiento2") Then
                    If Not oSU.CantidadMovimiento2 Is Nothing Then _
                        data.RowControl("QMovimiento2") = oSU.CantidadMovimiento2
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Picks exactly one way to update operations. The plain walk runs only for incomplete orders
    ''' without rejected or doubtful handling. Rejected handling takes precedence over doubtful
    ''' handling, and doubtful handling needs a nonzero increment. A complete order with neither
    ''' kind of handling updates no operation.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarOperaciones(ByVal data As DataControlProduccion, ByVal services As ServiceProvider)
        If Not data.OFCompleta And Not data.GestionRechazadas And Not data.GestionDudosas Then
            ProcessServer.ExecuteTask(Of DataControlProduccion)(AddressOf ActualizarOperacionesParte, data, services)
        ElseIf data.GestionRechazadas Then
            ProcessServer.ExecuteTask(Of DataControlProduccion)(AddressOf ActualizarOperacionesPartePorRechazos, data, services)
        ElseIf data.GestionDudosas AndAlso data.IncQDudosa <> 0 Then
            ProcessServer.ExecuteTask(Of DataControlProduccion)(AddressOf ActualizarOperacionesPartePorDudosas, data, services)
        End If
    End Sub

    ''' <summary>
    ''' Walks from the report's operation up the chain of parents, adds the report's increments to
    ''' each operation, and collects every touched row for one save. The first pass adds the current
    ''' increments. A second pass subtracts the original increments along the original operation's
    ''' chain.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarOperacionesParte(ByVal data As DataControlProduccion, ByVal services As ServiceProvider)
        If Not data.OFControl Is Nothing AndAlso IsNumeric(data.OFControl("IDOrdenRuta")) Then
            ' la primera vez debe estar en la misma etapa
            Dim dt As DataTable
            Dim dtOperacion As DataTable
            Dim nIdOrdenRuta As Integer

            Dim IncQBuenaRuta As Double
            Dim IncQRechazadaRuta As Double

            Dim drOFCtrl As DataRow

            ' Empty route table used only to gather modified rows. ImportRow copies each row with
            ' its current and original values and its row state, so the later UpdateTable writes
            ' them as changes.
            dt = New OrdenRuta().AddNew
            nIdOrdenRuta = data.OFControl("IDOrdenRuta")

            Do
                ' The first pass uses the operation loaded by GetRowOperacion. Later passes load
                ' the next operation in the chain by ID.
                If nIdOrdenRuta <> data.OFControl("IDOrdenRuta") Then
                    ' buscamos la ruta en la que estamos en aetapas superiores
                    ' El primero siempre tiene que estar
                    dtOperacion = New OrdenRuta().SelOnPrimaryKey(nIdOrdenRuta)
                    If dtOperacion.Rows.Count > 0 Then data.Operacion = dtOperacion.Rows(0)
                End If

                If Not data.Operacion Is Nothing Then
                    ' Out-of-process child operations that manage doubtful quantities are handled
                    ' apart from ordinary ones.
                    If data.Operacion("FueraProceso") And data.Operacion("GestionDudosa") _
                        And Nz(data.Operacion("IDOrdenRutaPadre"), 0) <> 0 Then
                        ' La operación actualiza produce los incrementos a la de su mismo nivel

                        If nIdOrdenRuta = data.OFControl("IDOrdenRuta") Then
                            ' Orden Ruta activita
                            ' Hacia el subnivel signo positivo
                            ' Hacia el superior signo negativo
                            data.Operacion("QFabricar") += data.IncQDudosa - data.IncQBuena - data.IncQRechazada ' pasamos a dudosas
                            ' On the report's own out-of-process operation, QFabricar changes by
                            ' IncQDudosa minus good minus rejected. With no doubtful increment, 3
                            ' good and 1 rejected lower QFabricar by 4.
                            data.Operacion("QBuena") += data.IncQBuena
                            data.Operacion("QBuenaUDProduccion") += data.IncQBuenaUDProduccion
                            data.Operacion("QRechazada") += data.IncQRechazada
                            data.Operacion("QRechazadaUDProduccion") += data.IncQRechazadaUDProduccion
                            data.Operacion("QDudosa") += data.IncQDudosa
                            data.Operacion("QDudosaUDProduccion") += data.IncQDudosaUDProduccion

                            ' Remembered so the parent operations reached later can take the same
                            ' good and rejected pieces out of their doubtful quantity.
                            IncQBuenaRuta = data.IncQBuena
                            IncQRechazadaRuta = data.IncQRechazada

                            ' Descontamos el incremento realizado si la operación fuera de proceso gestiona rechazos
                            Dim DataActIncIntOFPro As New DataActualizarIncidenciaInterna(data.Operacion, 0)
                            ' Syncs the operation's incident from the Current minus Original
                            ' deltas just applied, with no doubtful difference.
                            ProcessServer.ExecuteTask(Of DataActualizarIncidenciaInterna)(AddressOf ActualizarIncidenciaInterna, DataActIncIntOFPro, services)

                        Else
                            ' Hacia el Superior
                            ' si se introduce en NO CONFORME será + en la misma y - en el superior
                            ' si se elimina el signo es positivo
                            data.Operacion("QDudosa") += data.IncQDudosa - IncQBuenaRuta - IncQRechazadaRuta
                            ' A higher out-of-process operation adjusts only its doubtful
                            ' quantity. With IncQDudosa 0, 3 good and 1 rejected from below lower
                            ' it by 4. The production-unit column takes the same remembered
                            ' amounts.
                            data.Operacion("QDudosaUDProduccion") += data.IncQDudosaUDProduccion - IncQBuenaRuta - IncQRechazadaRuta

                            Dim DataActIncIntOFPro As New DataActualizarIncidencias(data.Operacion, Nothing, data)
                            ' The origin operation is Nothing here, so an operation without an
                            ' incident is left without one.
                            ProcessServer.ExecuteTask(Of DataActualizarIncidencias)(AddressOf ActualizarIncidenciaInternaPorDudosas, DataActIncIntOFPro, services)

                        End If

                        ' Tenemos que hacer un inser ya que puede no estar en la nueva estructura creada
                        dt.ImportRow(data.Operacion)

                        ' The next step follows the operation of the report that created this
                        ' out-of-process operation, when there is one, and otherwise its parent.
                        If IsNumeric(data.Operacion("IDOFControlOrigen")) Then
                            drOFCtrl = New OFControl().GetItemRow(data.Operacion("IDOFControlOrigen"))
                            If IsNumeric(drOFCtrl("IDOrdenRuta")) Then
                                nIdOrdenRuta = drOFCtrl("IDOrdenRuta")
                            Else
                                nIdOrdenRuta = data.Operacion("IDOrdenRutaPadre")
                            End If

                        Else
                            nIdOrdenRuta = data.Operacion("IDOrdenRutaPadre")
                        End If
                    Else
                        ' An ordinary operation takes the report's increments, and its doubtful
                        ' quantity drops by the good and rejected amounts remembered from the
                        ' out-of-process operation below. The walk continues to its parent while
                        ' one exists.
                        data.Operacion("QBuena") += data.IncQBuena
                        data.Operacion("QBuenaUDProduccion") += data.IncQBuenaUDProduccion
                        data.Operacion("QRechazada") += data.IncQRechazada
                        data.Operacion("QRechazadaUDProduccion") += data.IncQRechazadaUDProduccion
                        data.Operacion("QDudosa") += data.IncQDudosa - IncQBuenaRuta - IncQRechazadaRuta
                        data.Operacion("QDudosaUDProduccion") += data.IncQDudosaUDProduccion - IncQBuenaRuta - IncQRechazadaRuta
                        ' Tenemos que hacer un inser ya que puede no estar en la nueva estructura creada
                        dt.ImportRow(data.Operacion)

                        If IsNumeric(data.Operacion("IDOrdenRutaPadre")) Then
                            nIdOrdenRuta = data.Operacion("IDOrdenRutaPadre")
                        Else
                            Exit Do
                        End If

                    End If
                Else
                    ' The walk stops when no operation row is available.
                    Exit Do
                End If
            Loop While True

            ' Second walk, starting at IDOrdenRutaOriginal. It subtracts the report's original
            ' increments along that chain. It runs whenever those were kept, that is when the
            ' sequence changed and the first walk added the whole current quantities.
            If data.IDOrdenRutaOriginal <> 0 Then
                nIdOrdenRuta = data.IDOrdenRutaOriginal
                Do
                    ' Cleared on each pass so that an ID with no matching row ends the walk.
                    data.Operacion = Nothing

                    ' buscamos la ruta en la que estamos
                    dtOperacion = New OrdenRuta().SelOnPrimaryKey(nIdOrdenRuta)
                    If dtOperacion.Rows.Count > 0 Then data.Operacion = dtOperacion.Rows(0)


                    If Not data.Operacion Is Nothing Then
                        If data.Operacion("FueraProceso") And data.Operacion("GestionDudosa") _
                        And Nz(data.Operacion("IDOrdenRutaPadre"), 0) <> 0 Then
                            ' The active-operation branch applies only where the original chain
                            ' passes through the report's current operation.
                            If nIdOrdenRuta = data.OFControl("IDOrdenRuta") Then
                                ' Orden Ruta activita
                                ' Hacia el subnivel signo positivo
                                ' Hacia el superior signo negativo
                                data.Operacion("QFabricar") -= data.IncQDudosaOriginal - data.IncQBuenaOriginal - data.IncQRechazadaOriginal
                                data.Operacion("QBuena") -= data.IncQBuenaOriginal
                                data.Operacion("QBuenaUDProduccion") -= data.IncQBuenaOriginalUDProduccion
                                data.Operacion("QRechazada") -= data.IncQRechazadaOriginal
                                data.Operacion("QRechazadaUDProduccion") -= data.IncQRechazadaOriginalUDProduccion
                                data.Operacion("QDudosa") -= data.IncQDudosaOriginal
                                data.Operacion("QDudosaUDProduccion") -= data.IncQDudosaOriginalUDProduccion

                                IncQBuenaRuta = data.IncQBuenaOriginal
                                IncQRechazadaRuta = data.IncQRechazadaOriginal
                            Else
                                ' Hacia el Superior
                                ' si se introduce en NO CONFORME será + en la misma y - en el superior
                                ' si se elimina el signo es positivo
                                data.Operacion("QDudosa") -= data.IncQDudosaOriginal - IncQBuenaRuta - IncQRechazadaRuta
                                ' Good pieces are not reversed on higher out-of-process
                                ' operations; only the doubtful quantity is reduced.
                                data.Operacion("QDudosaUDProduccion") -= data.IncQDudosaOriginalUDProduccion - IncQBuenaRuta - IncQRechazadaRuta

                                ' no podemos actualizar las piezas buenas
                            End If

                            ' Tenemos que hacer un inser ya que puede no estar en la nueva estructura creada
                            dt.ImportRow(data.Operacion)

                            If IsNumeric(data.Operacion("IDOFControlOrigen")) Then
                                drOFCtrl = New OFControl().GetItemRow(data.Operacion("IDOFControlOrigen"))
                                If IsNumeric(drOFCtrl("IDOrdenRuta")) Then
                                    nIdOrdenRuta = drOFCtrl("IDOrdenRuta")
                                Else
                                    nIdOrdenRuta = data.Operacion("IDOrdenRutaPadre")
                                End If

                            Else
                                nIdOrdenRuta = data.Operacion("IDOrdenRutaPadre")
                            End If
                        Else
                            data.Operacion("QBuena") -= data.IncQBuenaOriginal
                            data.Operacion("QBuenaUDProduccion") -= data.IncQBuenaOriginalUDProduccion
                            data.Operacion("QRechazada") -= data.IncQRechazadaOriginal
                            data.Operacion("QRechazadaUDProduccion") -= data.IncQRechazadaOriginalUDProduccion
                            data.Operacion("QDudosa") -= data.IncQDudosaOriginal - IncQBuenaRuta - IncQRechazadaRuta
                            data.Operacion("QDudosaUDProduccion") -= data.IncQDudosaOriginalUDProduccion - IncQBuenaRuta - IncQRechazadaRuta
                            ' Tenemos que hacer un inser ya que puede no estar en la nueva estructura creada
                            dt.ImportRow(data.Operacion)

                            If IsNumeric(data.Operacion("IDOrdenRutaPadre")) Then
                                nIdOrdenRuta = data.Operacion("IDOrdenRutaPadre")
                            Else
                                Exit Do
                            End If

                        End If
                    Else
                        Exit Do
                    End If
                Loop While True
            End If

            ' Rows touched by either walk are saved together inside the caller's transaction.
            If dt.Rows.Count > 0 Then
                BusinessHelper.UpdateTable(dt)

                ' Si se gestiona el inventario permanente, guardamos aquellas operaciones que hay que contabilizar su coste estandar
                ' Para poder contabilizar la diferencia entre costes estándares y reales cuando se cierra la OF
                Dim oParameter As ParametroGeneral = services.GetService(Of Cyrinex.Expertis.Business.General.ParametroGeneral)()

                If oParameter.GestionInventarioPermanente Then
                    ' A copy of the saved operations is kept so ActualizarStockProduccion can pass
                    ' them to the accounting sync after the commit.
                    data.OperacionesContablizar = dt.Copy
                End If

            End If


        End If
    End Sub

    ''' <summary>
    ''' Same upward walk as ActualizarOperacionesParte but for reports with rejected handling. On
    ''' the report's out-of-process operation it reverses the original doubtful-good-rejected
    ''' balance from QFabricar and adds the rejected increment. Higher out-of-process operations
    ''' lose the doubtful increment. The walk ends at the first ordinary operation.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarOperacionesPartePorRechazos(ByVal data As DataControlProduccion, ByVal services As ServiceProvider)
        If Not data.OFControl Is Nothing AndAlso IsNumeric(data.OFControl("IDOrdenRuta")) Then
            ' la primera vez debe estar en la misma etapa
            Dim dt As DataTable
            Dim dtOperacion As DataTable
            Dim nIdOrdenRuta As Integer

            Dim IncQRechazadaRuta As Double
            Dim DataActIncInt As DataActualizarIncidenciaInterna
            Dim DataActIncIntOFPro As DataActualizarIncidencias
            Dim drOFCtrl As DataRow

            dt = New OrdenRuta().AddNew
            nIdOrdenRuta = data.OFControl("IDOrdenRuta")

            Do
                If nIdOrdenRuta <> data.OFControl("IDOrdenRuta") Then
                    ' buscamos la ruta en la que estamos en aetapas superiores
                    ' El primero siempre tiene que estar
                    dtOperacion = New OrdenRuta().SelOnPrimaryKey(nIdOrdenRuta)
                    If dtOperacion.Rows.Count > 0 Then data.Operacion = dtOperacion.Rows(0)
                End If

                If Not data.Operacion Is Nothing Then
                    If data.Operacion("FueraProceso") And data.Operacion("GestionDudosa") _
                           And Nz(data.Operacion("IDOrdenRutaPadre"), 0) <> 0 Then
                        ' La operación actualiza produce los incrementos a la de su mismo nivel
                        If nIdOrdenRuta = data.OFControl("IDOrdenRuta") Then
                            ' Orden Ruta activita
                            ' Hacia el subnivel signo positivo
                            ' Hacia el superior signo negativo
                            data.Operacion("QFabricar") -= data.IncQDudosaOriginal - data.IncQBuenaOriginal - data.IncQRechazadaOriginal
                            ' Only the rejected quantity changes on the report's own
                            ' out-of-process operation; good quantities are left as they were.
                            data.Operacion("QRechazada") += data.IncQRechazada
                            data.Operacion("QRechazadaUDProduccion") += data.IncQRechazadaUDProduccion

                            IncQRechazadaRuta = data.IncQRechazada

                            ' DifDudosas defaults to 0, so the incident's recovered quantity
                            ' follows only the good and rejected deltas.
                            DataActIncInt = New DataActualizarIncidenciaInterna(data.Operacion)
                            ProcessServer.ExecuteTask(Of DataActualizarIncidenciaInterna)(AddressOf ActualizarIncidenciaInterna, DataActIncInt, services)


                        Else
                            ' Hacia el Superior
                            ' si se introduce en NO CONFORME será + en la misma y - en el superior
                            ' si se elimina el signo es positivo
                            data.Operacion("QDudosa") -= data.IncQDudosa
                            ' Passing Nothing as the origin operation means no new incident is
                            ' created on this path.
                            data.Operacion("QDudosaUDProduccion") -= data.IncQDudosaUDProduccion

                            DataActIncIntOFPro = New DataActualizarIncidencias(data.Operacion, Nothing, data)
                            ProcessServer.ExecuteTask(Of DataActualizarIncidencias)(AddressOf ActualizarIncidenciaInternaPorDudosas, DataActIncIntOFPro, services)
                        End If

                        dt.ImportRow(data.Operacion)

                        If IsNumeric(data.Operacion("IDOFControlOrigen")) Then
                            drOFCtrl = New OFControl().GetItemRow(data.Operacion("IDOFControlOrigen"))
                            If IsNumeric(drOFCtrl("IDOrdenRuta")) Then
                                nIdOrdenRuta = drOFCtrl("IDOrdenRuta")
                            Else
                                nIdOrdenRuta = data.Operacion("IDOrdenRutaPadre")
                            End If

                        Else
                            nIdOrdenRuta = data.Operacion("IDOrdenRutaPadre")
                        End If
                    Else
                        data.Operacion("QBuena") += data.IncQBuena
                        data.Operacion("QBuenaUDProduccion") += data.IncQBuenaUDProduccion
                        data.Operacion("QRechazada") += data.IncQRechazada
                        data.Operacion("QRechazadaUDProduccion") += data.IncQRechazadaUDProduccion
                        ' The first ordinary operation loses from doubtful the rejected pieces
                        ' taken from the out-of-process operation below. A report made directly on
                        ' an ordinary operation leaves this amount at 0, so its doubtful quantity
                        ' is unchanged. The production-unit column uses the same amount.
                        data.Operacion("QDudosa") -= IncQRechazadaRuta
                        data.Operacion("QDudosaUDProduccion") -= IncQRechazadaRuta
                        ' Tenemos que hacer un inser ya que puede no estar en la nueva estructura creada
                        dt.ImportRow(data.Operacion)

                        ' Unlike the plain walk, this one never goes past the first ordinary
                        ' operation.
                        Exit Do
                    End If
                Else
                    Exit Do
                End If
            Loop While True


            If dt.Rows.Count > 0 Then BusinessHelper.UpdateTable(dt)
        End If

    End Sub

    ''' <summary>
    ''' Updates the internal incident linked to an operation, using Current minus Original column
    ''' values of that operation. For example, QBuena 5 to 8, QRechazada 1 to 2 and DifDudosas 1
    ''' give QRecuperada += 3 + 1 - 1 = 3 and QRechazada += 1. The operation row needs an Original
    ''' version, so it must come from the database and not be newly added. Without an IDIncidencia
    ''' nothing happens.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarIncidenciaInterna(ByVal data As DataActualizarIncidenciaInterna, ByVal services As ServiceProvider)
        If Not data.OperacionFueraProceso Is Nothing Then

            If Length(data.OperacionFueraProceso("IDIncidencia")) > 0 Then
                ' Se actualiza la Incidencia Interna:
                '   QRecepcionada = QRecepcionada + (OrdRuta.QFabricar - OrdRuta.QFabricar AntesDeActualizar)
                '   QRechazada = QRechazada + OrdRuta.QRechazada - OrdRuta.QRechazada AntesDeActualizar
                '   QRecuperada = QRecuperada + (OrdRuta.QBuena - OrdRuta.QBuena AntesDeActualizar) + (OrdRuta.QRechazada - OrdRuta.QRechazada AntesDeActualizar) - DifDudosas

                Dim oInci As BusinessHelper = BusinessHelper.CreateBusinessObject(AdminData.GetEntityInfo("IncidenciaInterna"))
                ' The incident is looked up by its string ID; if no incident row is found nothing
                ' is updated.
                Dim dt As DataTable = oInci.Filter(New StringFilterItem("IDIncidencia", data.OperacionFueraProceso("IDIncidencia")))

                If dt.Rows.Count > 0 Then
                    ' la cantidad recuperada es buena-dudosa
                    dt.Rows(0)("QRecuperada") += (data.OperacionFueraProceso("QBuena") - data.OperacionFueraProceso("QBuena", DataRowVersion.Original)) + _
                                                 (data.OperacionFueraProceso("QRechazada") - data.OperacionFueraProceso("QRechazada", DataRowVersion.Original)) - _
                                                 data.DifDudosas

                    ' SIEMPRE añadimos a la cantidad rechazadas la cantidad rechazada del parete (esto último es compatible con dejar en dudosas)
                    dt.Rows(0)("QRechazada") += (data.OperacionFueraProceso("QRechazada") - data.OperacionFueraProceso("QRechazada", DataRowVersion.Original))
                    ' Out-of-process child operations that manage doubtful quantities also carry
                    ' over the received quantity, the piece total and the recovery-time change.
                    If data.OperacionFueraProceso("FueraProceso") And data.OperacionFueraProceso("GestionDudosa") _
                         And Nz(data.OperacionFueraProceso("IDOrdenRutaPadre"), 0) <> 0 Then
                        dt.Rows(0)("QRecepcionada") += (data.OperacionFueraProceso("QFabricar") - data.OperacionFueraProceso("QFabricar", DataRowVersion.Original))
                        ' QPieza is set, not incremented: it becomes the incident's updated
                        ' rejected total plus the operation's current good quantity.
                        dt.Rows(0)("QPieza") = dt.Rows(0)("QRechazada") + data.OperacionFueraProceso("QBuena")
                        dt.Rows(0)("QTiempoRecuperacion") += (data.OperacionFueraProceso("TiempoEjecUnit") - data.OperacionFueraProceso("TiempoEjecUnit", DataRowVersion.Original))
                    End If

                    ' Saved through the entity's own business object, inside any transaction
                    ' already open.
                    oInci.Update(dt)
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Upward walk for reports with doubtful pieces. Out-of-process child operations met on the way
    ''' pass their QFabricar change into IncQDudosaRuta. The first ordinary operation takes the
    ''' increments plus that amount and, when the doubtful increment is nonzero, gets an
    ''' out-of-process operation for the doubtful pieces. For example, a report on an ordinary
    ''' operation with 4 doubtful pieces raises its QDudosa by 4 and creates an out-of-process
    ''' operation with QFabricar 4, or adds 4 to an existing one. The walk then stops.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarOperacionesPartePorDudosas(ByVal data As DataControlProduccion, ByVal services As ServiceProvider)

        If Not data.OFControl Is Nothing AndAlso IsNumeric(data.OFControl("IDOrdenRuta")) Then
            ' la primera vez debe estar en la misma etapa
            Dim dt As DataTable
            Dim dt2 As DataTable
            Dim dtOperacion As DataTable
            Dim nIdOrdenRuta As Integer
            Dim oRutaData As New OrdenRuta
            Dim dr As DataRow
            Dim IncQDudosaRuta As Double
            Dim DataActIncIntOFPro As DataActualizarIncidencias

            dt = oRutaData.AddNew
            ' dt collects every row to save. dt2 holds the out-of-process operation so that it can
            ' be used as a row of a route table before it is copied into dt.
            dt2 = oRutaData.AddNew
            nIdOrdenRuta = data.OFControl("IDOrdenRuta")

            Do
                If nIdOrdenRuta <> data.OFControl("IDOrdenRuta") Then
                    ' buscamos la ruta en la que estamos en aetapas superiores
                    ' El primero siempre tiene que estar
                    dtOperacion = oRutaData.SelOnPrimaryKey(nIdOrdenRuta)
                    If dtOperacion.Rows.Count > 0 Then data.Operacion = dtOperacion.Rows(0)
                End If

                If Not data.Operacion Is Nothing Then
                    If data.Operacion("FueraProceso") And data.Operacion("GestionDudosa") _
                        And Nz(data.Operacion("IDOrdenRutaPadre"), 0) <> 0 Then
                        ' La operación actualiza produce los incrementos a la de su mismo nivel
                        If nIdOrdenRuta = data.OFControl("IDOrdenRuta") Then
                            ' Orden Ruta activita
                            ' Hacia el subnivel signo positivo
                            ' Hacia el superior signo negativo
                            data.Operacion("QFabricar") += -data.IncQBuena - data.IncQRechazada - data.IncQDudosa ' pasamos a dudosas
                            data.Operacion("QBuena") += data.IncQBuena
                            data.Operacion("QBuenaUDProduccion") += data.IncQBuenaUDProduccion
                            data.Operacion("QRechazada") += data.IncQRechazada
                            data.Operacion("QRechazadaUDProduccion") += data.IncQRechazadaUDProduccion
                        End If

                        ' Collects the change in QFabricar between the Current and Original
                        ' versions of each out-of-process operation passed, so the ordinary
                        ' operation above absorbs it into its doubtful quantity.
                        IncQDudosaRuta += data.Operacion("QFabricar") - data.Operacion("QFabricar", DataRowVersion.Original)

                        dt.ImportRow(data.Operacion)
                        ' This walk always moves to the parent operation, without the
                        ' origin-report lookup used by the other walks.
                        nIdOrdenRuta = data.Operacion("IDOrdenRutaPadre")

                    Else
                        ' Cuando borramos la última dudosa del parte hacemoos un update solo sobre la operacion sin crear la no conforme
                        If Not data.EsBorrado Then
                            data.Operacion("QBuena") += data.IncQBuena
                            data.Operacion("QBuenaUDProduccion") += data.IncQBuenaUDProduccion
                            data.Operacion("QRechazada") += data.IncQRechazada
                            data.Operacion("QRechazadaUDProduccion") += data.IncQRechazadaUDProduccion
                            data.Operacion("QDudosa") += data.IncQDudosa + IncQDudosaRuta  'DUDOSAS RUTA
                            data.Operacion("QDudosaUDProduccion") += data.IncQDudosaUDProduccion + IncQDudosaRuta
                            ' The operation is stamped with this report as its origin only when it
                            ' has none yet.
                            If Not IsNumeric(data.Operacion("IDOFControlOrigen")) Then
                                data.Operacion("IDOFControlOrigen") = data.OFControl("IDOFControl")
                            End If
                            ' comprobamos si hay que crear la no conforme
                            If data.IncQDudosa <> 0 Then
                                dr = ProcessServer.ExecuteTask(Of DataControlProduccion, DataRow)(AddressOf NuevaOperacionFueraDeProceso, data, services)
                                If Not dr Is Nothing Then
                                    dt2.ImportRow(dr)

                                    ' grabamos las incidencias internas
                                    DataActIncIntOFPro = New DataActualizarIncidencias(dt2.Rows(0), data.Operacion, data)
                                    ' Runs before the out-of-process row is copied into dt, so an
                                    ' IDIncidencia written by the incident step is saved with it.
                                    ProcessServer.ExecuteTask(Of DataActualizarIncidencias)(AddressOf ActualizarIncidenciaInternaPorDudosas, DataActIncIntOFPro, services)

                                    dt.ImportRow(dt2.Rows(0))
                                End If
                            End If

                            ' Tenemos que hacer un inser ya que puede no estar en la nueva estructura creada
                            dt.ImportRow(data.Operacion)

                        Else
                            ' On deletion the quantities are still adjusted, but no out-of-process
                            ' operation or incident is created and no origin is stamped.
                            data.Operacion("QBuena") += data.IncQBuena
                            data.Operacion("QBuenaUDProduccion") += data.IncQBuenaUDProduccion
                            data.Operacion("QRechazada") += data.IncQRechazada
                            data.Operacion("QRechazadaUDProduccion") += data.IncQRechazadaUDProduccion
                            data.Operacion("QDudosa") += data.IncQDudosa + IncQDudosaRuta
                            data.Operacion("QDudosaUDProduccion") += data.IncQDudosaUDProduccion + IncQDudosaRuta

                            ' Tenemos que hacer un inser ya que puede no estar en la nueva estructura creada
                            dt.ImportRow(data.Operacion)
                        End If

                        ' Only the first ordinary operation is updated.
                        Exit Do
                    End If
                Else
                    Exit Do
                End If
            Loop While True

            If dt.Rows.Count > 0 Then BusinessHelper.UpdateTable(dt)
        End If

    End Sub

    ''' <summary>
    ''' An out-of-process operation that already has an incident updates it, passing the operation's
    ''' QDudosa change as DifDudosas. One without an incident gets a new one only when an origin
    ''' operation and a report row are present, and the new ID is written onto the operation row for
    ''' the caller to save.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarIncidenciaInternaPorDudosas(ByVal data As DataActualizarIncidencias, ByVal services As ServiceProvider)
        If Not data.OperacionFueraProceso Is Nothing Then
            If Length(data.OperacionFueraProceso("IDIncidencia")) > 0 Then
                ' Se actualiza la Incidencia Interna:
                '   QDudosa=Q Dudosa-Q Dudosa Antes De modificar
                '   QRecuperada=QRecuperada+QDudosa-QDudosaAntesdeModificar
                Dim DataActIncInt As DataActualizarIncidenciaInterna

                DataActIncInt = New DataActualizarIncidenciaInterna(data.OperacionFueraProceso, data.OperacionFueraProceso("QDudosa") - data.OperacionFueraProceso("QDudosa", DataRowVersion.Original))
                ProcessServer.ExecuteTask(Of DataActualizarIncidenciaInterna)(AddressOf ActualizarIncidenciaInterna, DataActIncInt, services)
            Else
                If Not data.OperacionOrigen Is Nothing And Not data.ControlProduccion.OFControl Is Nothing Then
                    Dim StrIdIncidencia As String = ProcessServer.ExecuteTask(Of DataActualizarIncidencias, String)(AddressOf NuevaIncidenciaInterna, data, services)
                    data.OperacionFueraProceso("IDIncidencia") = StrIdIncidencia

                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Creates and saves an internal incident for an out-of-process operation and returns its ID.
    ''' It needs a default location parameter and a counter on the incident entity, and throws
    ''' otherwise. Description and centre come from the origin operation when it has them, or else
    ''' from the out-of-process operation. The cause comes from the report when set, or else from
    ''' the operation.
    ''' </summary>
    <Task()> Public Shared Function NuevaIncidenciaInterna(ByVal data As DataActualizarIncidencias, ByVal services As ServiceProvider) As String
        Dim oOrden As New OrdenFabricacion
        Dim drOrden As DataRow = oOrden.GetItemRow(data.OperacionFueraProceso("IDOrden"))
        Dim strIdArticulo As String
        If Not drOrden Is Nothing Then
            ' When the order is not found, the article stays Nothing and is written as such.
            strIdArticulo = drOrden("IDArticulo")
        End If
        Dim oparameter As ParametroProduccion = services.GetService(Of ParametroProduccion)()
        Dim oLFBehaviours As Parametro.infoUbicacion = oparameter.UbicacionNoDefinida
        Dim strDefLoc As String = oparameter.LocalizacionPorDefecto

        If Len(strDefLoc) = 0 Then Throw New Exception("El parámetro 'CALDEFLOC' no existe o no está correctamente configurado.")

        Dim oIncidencia As BusinessHelper
        Dim dt As DataTable

        oIncidencia = BusinessHelper.CreateBusinessObject(AdminData.GetEntityInfo("IncidenciaInterna"))
        dt = oIncidencia.AddNewForm
        If dt.Rows.Count > 0 Then
            If Length(dt.Rows(0)("IDContador")) = 0 Then Throw New Exception("No hay contadores definidos para la entidad 'Incidencia Interna'.")

            ' The incident ID is taken from the entity's counter.
            dt.Rows(0)("IDIncidencia") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, dt.Rows(0)("IDContador"), services)
            dt.Rows(0)("IDLocalizacion") = strDefLoc
            If Length(data.OperacionOrigen("DescOperacion")) > 0 Then
                dt.Rows(0)("DescIncidencia") = data.OperacionOrigen("DescOperacion")
            Else
                dt.Rows(0)("DescIncidencia") = data.OperacionFueraProceso("DescOperacion")
            End If
            ' The incident is dated with today's date, not the report's production date.
            dt.Rows(0)("FechaIncidencia") = Today
            dt.Rows(0)("IDOrden") = data.OperacionFueraProceso("IDOrden")
            dt.Rows(0)("IDOrdenRuta") = data.OperacionFueraProceso("IDOrdenRuta")
            dt.Rows(0)("IDArticulo") = strIdArticulo
            dt.Rows(0)("Lote") = data.OperacionFueraProceso("NOrden")

            If Len(oLFBehaviours.IDUbicacion) > 0 Then dt.Rows(0)("Ubicacion") = oLFBehaviours.IDUbicacion
            If Len(data.ControlProduccion.IDCausa) > 0 Then
                dt.Rows(0)("IDCausaRechazo") = data.ControlProduccion.IDCausa
            Else
                dt.Rows(0)("IDCausaRechazo") = data.OperacionFueraProceso("IDCausaRechazo")
            End If
            dt.Rows(0)("IDCuenta") = data.OperacionFueraProceso("IDCuenta")
            dt.Rows(0)("IdOperario") = data.ControlProduccion.OFControl("IDOperario")
            If Length(data.OperacionOrigen("IDCentro")) > 0 Then
                dt.Rows(0)("IDCentro") = data.OperacionOrigen("IDCentro")
            Else
                dt.Rows(0)("IDCentro") = data.OperacionFueraProceso("IDCentro")
            End If

            If Length(data.OperacionFueraProceso("IDCentro")) > 0 Then
                Dim mCentros As EntityInfoCache(Of CentroInfo) = services.GetService(Of EntityInfoCache(Of CentroInfo))()
                Dim oCentro As CentroInfo = mCentros.GetEntity(data.OperacionFueraProceso("IDCentro"))
                ' The recovery price is the execution rate of the out-of-process operation's
                ' centre, and is set only when that operation has a centre.
                dt.Rows(0)("PrecioRecuperacion") = oCentro.TasaEjecucionA
            End If

            ' Quantities start from the operation: received = QFabricar, recovered = good +
            ' rejected, rejected and pieces = rejected.
            dt.Rows(0)("QRecepcionada") = data.OperacionFueraProceso("QFabricar")
            dt.Rows(0)("QRecuperada") = data.OperacionFueraProceso("QBuena") + data.OperacionFueraProceso("QRechazada")
            dt.Rows(0)("QRechazada") = data.OperacionFueraProceso("QRechazada")
            dt.Rows(0)("QPieza") = dt.Rows(0)("QRechazada")
            dt.Rows(0)("QTiempoRecuperacion") = data.OperacionFueraProceso("TiempoEjecUnit")

            Dim oDataCoste As New ArticuloCosteEstandar.DataCosteEstandarSecuencia(strIdArticulo, data.OperacionFueraProceso("Secuencia"), dt.Rows(0)("QPieza"))
            ' Piece price is the article's standard cost at the operation's sequence for the piece
            ' quantity.
            dt.Rows(0)("PrecioPieza") = ProcessServer.ExecuteTask(Of ArticuloCosteEstandar.DataCosteEstandarSecuencia, Double)(AddressOf ArticuloCosteEstandar.CosteEstandarSecuencia, oDataCoste, services)

            BusinessHelper.UpdateTable(dt)
        End If
        Return dt.Rows(0)("IDIncidencia")
    End Function

    ''' <summary>
    ''' Returns the out-of-process operation that receives this report's doubtful pieces for its
    ''' cause. An existing one is reused only when OFControlDudosa already holds a record for this
    ''' report and cause and the order has an operation from this report with that cause; its
    ''' QFabricar then grows by the increment. Otherwise a new operation is built from the current
    ''' one with QFabricar equal to the increment. For example, an existing QFabricar of 4 with an
    ''' increment of -1 becomes 3.
    ''' </summary>
    <Task()> Public Shared Function NuevaOperacionFueraDeProceso(ByVal data As DataControlProduccion, ByVal services As ServiceProvider) As DataRow
        ' comprobamos si existe
        Dim oFilter As New Filter
        oFilter.Add("IDOFControl", FilterOperator.Equal, data.OFControl("IDOFControl"))
        oFilter.Add("IDCausaRechazo", FilterOperator.Equal, data.IDCausa)
        Dim dtDudosa As DataTable = New OFControlDudosa().Filter(oFilter)
        Dim drDudosa As DataRow
        Dim dtX As DataTable
        Dim drX As DataRow

        If Not dtDudosa Is Nothing AndAlso dtDudosa.Rows.Count > 0 Then

            oFilter = New Filter
            oFilter.Add("IDOrden", FilterOperator.Equal, data.IDOrden)
            oFilter.Add("IDOFControlOrigen", FilterOperator.Equal, data.OFControl("IDOFControl"))
            oFilter.Add("IDCausaRechazo", FilterOperator.Equal, data.IDCausa)

            dtX = New OrdenRuta().Filter(oFilter)
        End If

        If dtX Is Nothing OrElse dtX.Rows.Count = 0 Then
            ' The new operation is built from data.Operacion; if that yields Nothing, Nothing is
            ' returned and the caller adds no operation.
            drX = ProcessServer.ExecuteTask(Of DataRow, DataRow)(AddressOf GeneralProduccion.NuevaOperacionFueraDeProceso, data.Operacion, services)
            If Not drX Is Nothing Then
                drX("QFabricar") = data.IncQDudosa
                ' Condición necesaria ya que nulo machaca el valor de la operación que en los proveedores es la causa y así no se actualiza el nuevo valor que le pasan.
                If Len(data.IDCausa) > 0 Then
                    drX("IDCausaRechazo") = data.IDCausa
                End If
                If Len(data.IDCuenta) > 0 Then drX("IDCuenta") = data.IDCuenta
                drX("IDOFControlOrigen") = data.OFControl("IDOFControl")
                ' Execution time is the interval computed from the report row.
                drX("TiempoEjecUnit") = ProcessServer.ExecuteTask(Of DataRow, Double)(AddressOf GeneralProduccion.IntervaloTiempoParteTrabajo, data.OFControl, services)

                Return drX

            Else
                Return Nothing
            End If

        Else
            ' When several operations match, only the first is adjusted and returned.
            drDudosa = dtX.Rows(0)
            drDudosa("QFabricar") += data.IncQDudosa
            Return dtX.Rows(0)
        End If
    End Function

#End Region

End Class
