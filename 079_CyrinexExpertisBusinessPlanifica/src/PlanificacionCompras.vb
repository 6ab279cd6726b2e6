' Builds and maintains a per-user purchase plan: it loads demand and supply lines from many source
' views into an in-memory list held in the service provider, explodes article structures into
' dated component needs, groups purchase needs into time windows under stock and lot rules, and
' pushes changed dates back to the source documents. LanzamientoPlanificacion drives a full
' rebuild by clearing the user's work tables, feeding each enabled source through
' ActualizacionTablaPlanCompras and then starting ProcesoPlanificacionCompras. The
' ActualizarPlanificacion methods instead clear the shared ProcessInfoPlanCompras list, reload
' only the given documents, bulk-copy that list into the plan table and rerun planning. Most reads
' and deletes filter on the session user's ID. Option Compare Text makes string comparisons in
' this class case-insensitive, which affects how article codes are matched.
Option Compare Text

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Expertis.Business.BusinessEnum


Partial Public Class PlanificacionCompras
    Inherits BusinessHelper


    'Tabla que define la entidad
    Private Const cnEntidad As String = "tbPlanifPlanCompras"


#Region " Constructores "
    ''' <summary>
    ''' Passes the plan table name to BusinessHelper, so instance calls such as Filter in
    ''' ObtenerPlanCompras work against tbPlanifPlanCompras.
    ''' </summary>
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region "Proceso Planificación"

    ''' <summary>
    ''' Full replanning entry point: it runs at the thread priority set in the purchase parameters,
    ''' rebuilds the plan input, then runs ProcesoPlanificacionCompras with False, whereas the
    ''' per-document update paths further down pass True after reloading only their documents.
    ''' </summary>
    <Task()> Public Shared Sub LanzamientoPlanificacion(ByVal data As Object, ByVal services As ServiceProvider)
        Dim oParamCompras As New Parametro

        ' PrioridadEjecucionMRP is an integer cast straight to ThreadPriority, so the stored value
        ' has to match one of that enum's members, from Lowest to Highest.
        System.Threading.Thread.CurrentThread.Priority = CType(oParamCompras.PrioridadEjecucionMRP, System.Threading.ThreadPriority)
        ' The Try/Finally only restores the priority; an exception from either task still reaches
        ' the caller.
        Try

        ' The rebuild has to finish before planning starts, because it clears the user's auxiliary
        ' tables and refills the shared plan list that the later steps work from.
        ProcessServer.ExecuteTask(Of Object)(AddressOf ReconstruirPlan, Nothing, services)
        ProcessServer.ExecuteTask(Of Boolean)(AddressOf ProcesoPlanificacionCompras, False, services)
        Dim oAppSvc As New ApplicationService
        ' The history message is only written when both tasks above return normally.
        oAppSvc.UpdateHistoryMessage("Fin de proceso de Planificación de Compras")

        Finally
            ' The priority is set back to Normal, not to whatever it was before the call.
            System.Threading.Thread.CurrentThread.Priority = Threading.ThreadPriority.Normal
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the plan input for the session user. Each source is loaded only when its parameter
    ''' flag equals exactly 1; any other value skips it. Every call appends rows to the
    ''' ProcessInfoPlanCompras list taken from services. This method neither clears that list nor
    ''' writes it to the database itself.
    ''' </summary>
    <Task()> Public Shared Sub ReconstruirPlan(ByVal data As Object, ByVal services As ServiceProvider)

        ' Parameters are read once here; ActualizacionTablaPlanCompras reads them again for the
        ' sale program and sale order cases to get FechaHasta.
        Dim oParam As ParamPlanifComprasInfo = ProcessServer.ExecuteTask(Of Object, ParamPlanifComprasInfo)(AddressOf ParamPlanifCompras.ObtenerParametrosCompra, Nothing, services)
        ' The user ID is captured once and stamped on every loaded row through
        ' DataActuaTablaPlanCompras.
        Dim gIDUsuario As Guid = AdminData.GetSessionInfo.UserID

        ' Borrado de todas las tablas auxiliares de cara de este proceso
        ProcessServer.ExecuteTask(Of Object)(AddressOf BorradoTablasCompras, Nothing, services)

        ' intPec stays 0 when Pec is zero or negative, so only a positive value shifts dates.
        ' Example: Pec 3 makes a sale line due on day D enter the plan as needed on D minus 3
        ' days.
        Dim intPec As Integer
        If oParam.Pec > 0 Then intPec = oParam.Pec
        If oParam.IncluirProgramasVenta = 1 Then
            ' Introducimos los programas de venta al Plan
            Dim oDataPV As New DataActuaTablaPlanCompras(TipoInsertCompra.ProgramaVenta, gIDUsuario, intPec)
            ' Only sale programs and sale orders receive intPec; every later source uses the
            ' constructor default of 0.
            ProcessServer.ExecuteTask(Of DataActuaTablaPlanCompras)(AddressOf ActualizacionTablaPlanCompras, oDataPV, services)
        End If

        If oParam.IncluirPedidosVenta = 1 Then
            ' Introducimos los pedidos de venta al Plan
            Dim oDataPVNP As New DataActuaTablaPlanCompras(TipoInsertCompra.PedidoVenta, gIDUsuario, intPec)
            ' Sale orders get the same Pec offset as sale programs, so both are shifted by the
            ' same number of days.
            ProcessServer.ExecuteTask(Of DataActuaTablaPlanCompras)(AddressOf ActualizacionTablaPlanCompras, oDataPVNP, services)
        End If

        ' Forecasts and all following sources are built without an ID parameter, so
        ' ActualizacionTablaPlanCompras loads their whole view for the user.
        If oParam.IncluirPrevisionesVenta = 1 Then
            ' Introducimos los Previsiones de venta al Plan
            Dim oDataPrev As New DataActuaTablaPlanCompras(TipoInsertCompra.Prevision, gIDUsuario)
            ProcessServer.ExecuteTask(Of DataActuaTablaPlanCompras)(AddressOf ActualizacionTablaPlanCompras, oDataPrev, services)
        End If

        ' Without IDParamStr the manufacturing order case loads every row of its view rather than
        ' a single order.
        If oParam.IncluirOfs = 1 Then
            ' Introducimos Ofs al Plan
            Dim oDataOF As New DataActuaTablaPlanCompras(TipoInsertCompra.OrdenFabricacion, gIDUsuario)
            ProcessServer.ExecuteTask(Of DataActuaTablaPlanCompras)(AddressOf ActualizacionTablaPlanCompras, oDataOF, services)
        End If

        ' With IDParamInt left at 0 the purchase order case applies no IDPedido filter.
        If oParam.IncluirOrdenesCompra = 1 Then
            ' Introducimos Pedidos de compras al Plan
            Dim oDataPC As New DataActuaTablaPlanCompras(TipoInsertCompra.OrdenCompra, gIDUsuario)
            ProcessServer.ExecuteTask(Of DataActuaTablaPlanCompras)(AddressOf ActualizacionTablaPlanCompras, oDataPC, services)
        End If

        ' The flags are independent; the order of these blocks only decides the order in which
        ' rows are added to the shared list.
        If oParam.IncluirOfsIntermedios = 1 Then
            ' Introducimos Ofs intermedias al Plan
            Dim oDataOFI As New DataActuaTablaPlanCompras(TipoInsertCompra.OrdenFabricacionIntermedios, gIDUsuario)
            ProcessServer.ExecuteTask(Of DataActuaTablaPlanCompras)(AddressOf ActualizacionTablaPlanCompras, oDataOFI, services)
        End If

        If oParam.IncluirOrdenesCompraIntermedios = 1 Then
            ' Introducimos Pedidos de compras intermedios al Plan
            Dim oDataOCI As New DataActuaTablaPlanCompras(TipoInsertCompra.OrdenCompraIntermedios, gIDUsuario)
            ProcessServer.ExecuteTask(Of DataActuaTablaPlanCompras)(AddressOf ActualizacionTablaPlanCompras, oDataOCI, services)
        End If

        If oParam.IncluirNecesidadesObra = 1 Then
            ' Introducimos Necesidades de Obra al Plan
            Dim oDataNecObra As New DataActuaTablaPlanCompras(TipoInsertCompra.CompraObra, gIDUsuario)
            ProcessServer.ExecuteTask(Of DataActuaTablaPlanCompras)(AddressOf ActualizacionTablaPlanCompras, oDataNecObra, services)
        End If

        If oParam.IncluirNecesidadesMantenimiento = 1 Then
            ' Introducimos Necesidades de Mantenimiento al Plan
            Dim oDataNecMantenimiento As New DataActuaTablaPlanCompras(TipoInsertCompra.CompraMantenimiento, gIDUsuario)
            ProcessServer.ExecuteTask(Of DataActuaTablaPlanCompras)(AddressOf ActualizacionTablaPlanCompras, oDataNecMantenimiento, services)
        End If

        If oParam.IncluirSolicitudesCompra = 1 Then
            ' Introducimos las solicitudes de compra al Plan
            Dim oDataSch As New DataActuaTablaPlanCompras(TipoInsertCompra.SolicitudCompra, gIDUsuario)
            ProcessServer.ExecuteTask(Of DataActuaTablaPlanCompras)(AddressOf ActualizacionTablaPlanCompras, oDataSch, services)
        End If

        If oParam.IncluirProgramasCompra = 1 Then
            ' Introducimos los programas de compra al Plan
            Dim oDataPVC As New DataActuaTablaPlanCompras(TipoInsertCompra.ProgramaCompra, gIDUsuario)
            ProcessServer.ExecuteTask(Of DataActuaTablaPlanCompras)(AddressOf ActualizacionTablaPlanCompras, oDataPVC, services)
        End If

        If oParam.IncluirProgramasCompraIntermedios = 1 Then
            ' Introducimos los programas de compra intermedios al Plan
            Dim oDataPVCI As New DataActuaTablaPlanCompras(TipoInsertCompra.ProgramaCompraIntermedios, gIDUsuario)
            ProcessServer.ExecuteTask(Of DataActuaTablaPlanCompras)(AddressOf ActualizacionTablaPlanCompras, oDataPVCI, services)
        End If

        If oParam.IncluirNecesidadesPT = 1 Then
            'Introducimos las necesidades de punto de pedido terminado al Plan
            Dim oDataPPPT As New DataActuaTablaPlanCompras(TipoInsertCompra.NecesidadesPT, gIDUsuario)
            ProcessServer.ExecuteTask(Of DataActuaTablaPlanCompras)(AddressOf ActualizacionTablaPlanCompras, oDataPPPT, services)
        End If

        If oParam.IncluirNecesidadesInt = 1 Then
            'Introducimos las necesidades de punto de pedido intermedio al Plan
            Dim oDataPPI As New DataActuaTablaPlanCompras(TipoInsertCompra.NecesidadesIntermedios, gIDUsuario)
            ProcessServer.ExecuteTask(Of DataActuaTablaPlanCompras)(AddressOf ActualizacionTablaPlanCompras, oDataPPI, services)
        End If

        If oParam.IncluirNecesidadesCompra = 1 Then
            'Introducimos las necesidades de punto de pedido de compra al Plan
            Dim oDataNecComp As New DataActuaTablaPlanCompras(TipoInsertCompra.NecesidadesCompra, gIDUsuario)
            ProcessServer.ExecuteTask(Of DataActuaTablaPlanCompras)(AddressOf ActualizacionTablaPlanCompras, oDataNecComp, services)
        End If

        ' The three transfer-request blocks reuse the name oDataSoliTrans; each declaration lives
        ' inside its own If block, so they do not clash.
        If oParam.IncluirSolicitudesTransferenciaPT = 1 Then
            'Introducimos las solicitudes de transferencia Producto Terminado al plan
            Dim oDataSoliTrans As New DataActuaTablaPlanCompras(TipoInsertCompra.SolicitudTrasnPT, gIDUsuario)
            ProcessServer.ExecuteTask(Of DataActuaTablaPlanCompras)(AddressOf ActualizacionTablaPlanCompras, oDataSoliTrans, services)
        End If

        If oParam.IncluirSolicitudesTransferenciaIntermedios = 1 Then
            'Introducimos las solicitudes de transferencia Intermedios al plan
            Dim oDataSoliTrans As New DataActuaTablaPlanCompras(TipoInsertCompra.SolicitudTrasnIntermedios, gIDUsuario)
            ProcessServer.ExecuteTask(Of DataActuaTablaPlanCompras)(AddressOf ActualizacionTablaPlanCompras, oDataSoliTrans, services)
        End If

        If oParam.IncluirSolicitudesTransferenciaCompra = 1 Then
            'Introducimos las solicitudes de transferencia Compra al plan
            Dim oDataSoliTrans As New DataActuaTablaPlanCompras(TipoInsertCompra.SolicitudTrasnCompra, gIDUsuario)
            ProcessServer.ExecuteTask(Of DataActuaTablaPlanCompras)(AddressOf ActualizacionTablaPlanCompras, oDataSoliTrans, services)
        End If

    End Sub

    ''' <summary>
    ''' Deletes only the session user's rows from the temporary need-date table; other users'
    ''' planning data stays untouched.
    ''' </summary>
    <Task()> Public Shared Sub BorrarTempFechasCompras(ByVal data As Object, ByVal services As ServiceProvider)
        Dim oFil As New Filter
        oFil.Add(New GuidFilterItem("IDUsuario", AdminData.GetSessionInfo.UserID))
        ' ComposeFilter turns the user filter into the WHERE text appended to the DELETE.
        AdminData.Execute("DELETE FROM tbPlanifTempFechasCompras WHERE " & AdminData.ComposeFilter(oFil), ExecuteCommand.Execute, False)
    End Sub

    ''' <summary>
    ''' Same user-scoped delete as above, applied to the purchase working-store table.
    ''' </summary>
    <Task()> Public Shared Sub BorrarAlmacenTrabajoCompras(ByVal data As Object, ByVal services As ServiceProvider)
        Dim oFil As New Filter
        oFil.Add(New GuidFilterItem("IDUsuario", AdminData.GetSessionInfo.UserID))
        AdminData.Execute("DELETE FROM tbPlanifAlmacenTrabajoCompras WHERE " & AdminData.ComposeFilter(oFil), ExecuteCommand.Execute, False)
    End Sub

    ''' <summary>
    ''' Clears the auxiliary purchase tables through a stored procedure whose only argument is the
    ''' session user's ID in string form.
    ''' </summary>
    <Task()> Public Shared Sub BorradoTablasCompras(ByVal data As Object, ByVal services As ServiceProvider)
        'Siguiendo la filosofía de contrucción del proceso completo creamos un procedimiento almacenado
        Dim strFrom As String = "sp_PlanifBorradoTablasCompras"
        Dim bIsText As Boolean = False
        Dim args(0) As Object
        args(0) = AdminData.GetSessionInfo.UserID.ToString
        ' bIsText is False, so strFrom is passed as the procedure name rather than as a SQL
        ' statement.
        AdminData.ExecuteNonQuery(strFrom, bIsText, args)
    End Sub

    ''' <summary>
    ''' Loads one source type into the shared plan list. It picks the source view and column
    ''' expressions into a DataTablaPlan, formats them into strBaseSelect, runs the SELECT through
    ''' the data context so each aliased column maps onto a tbPlanifPlanCompras property, and merges
    ''' the result into ProcessInfoPlanCompras.List. Nothing is written to the database here;
    ''' ActualizarCambioPlanificacion does the bulk copy later.
    ''' </summary>
    <Task()> Public Shared Sub ActualizacionTablaPlanCompras(ByVal data As DataActuaTablaPlanCompras, ByVal services As ServiceProvider)

        Dim oData As DataTablaPlan
        Dim strSQL As String
        Dim strBaseSelect As String  'Sentencia que se repite en cada caso.

        ' Placeholder map: {0} origin code, {1} to {4} column expressions, {5} day offset
        ' subtracted from the date in {6}, {7} CantidadOF, {8} FechaFin, {9} IDCliente, {10}
        ' quoted user GUID, {11} NDocumento, {12} view name; {13} is used only by cases that
        ' append a WHERE. Values are inserted as raw SQL text, so a field set to NULL or to a
        ' quoted literal becomes a constant rather than a column. COALESCE turns missing
        ' quantities into 0.
        strBaseSelect = "SELECT  NEWID() AS IDLineaPlan, {0} AS IDOrigen, CAST({1} AS nvarchar) AS Identificador, CAST({2} AS nvarchar) AS IDDocumento, {3} AS IDArticulo, " & _
                        "CAST(COALESCE({4},0) AS Numeric(23,8)) AS Cantidad, DATEADD(DAY, -{5}, {6}) AS Fecha, CAST(COALESCE({7},0) AS Numeric(23,8)) AS CantidadOF, {8} AS FechaFin, {9} AS IDCliente, CAST({10} AS uniqueidentifier) AS IDUsuario, CAST({11} AS nvarchar) AS NDocumento FROM {12}"

        ' Cases follow three patterns: some build strSQL themselves, with an optional filter; some
        ' only fill oData and leave strSQL to the unfiltered fallback after the Select; Case Else
        ' leaves both empty, so nothing runs.
        Select Case data.IDTipo

            Case TipoInsertCompra.ProgramaVenta
                ' The first constructor argument is stored as IDOrigen on every row;
                ' AjustesOrigenPlanificacion later reads that column as enumTipoOrigenPlanif to
                ' decide which source document to update.
                oData = New DataTablaPlan(6, data.IDUsuario, "vPlanifProgramaVenta")
                oData.Identificador = "IDLineaPrograma"
                oData.IDDocumento = "IDPrograma"
                oData.NDocumento = "IDPrograma"
                oData.IDArticulo = "IDArticulo"
                oData.IDCliente = "IDCliente"
                oData.Cantidad = "Cantidad"
                ' DiferenciaFechas carries Pec, so the plan Fecha is FechaEntrega minus Pec days.
                oData.DiferenciaFechas = data.Pec
                oData.Fecha = "FechaEntrega"
                oData.CantidadOF = 0
                oData.FechaFin = "NULL"
                Dim oParam As ParamPlanifComprasInfo = ProcessServer.ExecuteTask(Of Object, ParamPlanifComprasInfo)(AddressOf ParamPlanifCompras.ObtenerParametrosCompra, Nothing, services)
                ' When FechaHasta is set, rows whose shifted date falls after it are dropped,
                ' comparing against the date formatted as quoted yyyyMMdd. When it is null (Nz
                ' gives MinValue), strSQL stays empty and the fallback builds the query with no
                ' WHERE, loading every program line.
                If Nz(oParam.FechaHasta, Date.MinValue) <> Date.MinValue Then
                    strBaseSelect &= " WHERE DATEADD(DAY, -{5}, {6}) <= {13}"
                    ' The date limit goes in as {13}; every other argument matches the base
                    ' template.
                    strSQL = String.Format(strBaseSelect, oData.IDOrigen, oData.Identificador, oData.IDDocumento, oData.IDArticulo, oData.Cantidad, oData.DiferenciaFechas, oData.Fecha, oData.CantidadOF, oData.FechaFin, oData.IDCliente, Quoted(oData.IDUsuario.ToString), oData.NDocumento, oData.ViewName, Quoted(Format(oParam.FechaHasta, "yyyyMMdd")))
                End If

            Case TipoInsertCompra.PedidoVenta
                oData = New DataTablaPlan(3, data.IDUsuario, "vPlanifPedidoVenta")
                oData.Identificador = "IDLineaPedido"
                oData.IDDocumento = "IDPedido"
                oData.NDocumento = "NPedido"
                ' Article codes are trimmed of surrounding spaces inside the query, so padded
                ' codes match the article master.
                oData.IDArticulo = "LTRIM(RTRIM(IDArticulo))"
                oData.IDCliente = "IDCliente"
                oData.Cantidad = "Cantidad"
                oData.DiferenciaFechas = data.Pec
                oData.Fecha = "FechaEntrega"
                oData.CantidadOF = 0
                oData.FechaFin = "NULL"
                Dim oParam As ParamPlanifComprasInfo = ProcessServer.ExecuteTask(Of Object, ParamPlanifComprasInfo)(AddressOf ParamPlanifCompras.ObtenerParametrosCompra, Nothing, services)
                If Nz(oParam.FechaHasta, Date.MinValue) <> Date.MinValue Then
                    strBaseSelect &= " WHERE DATEADD(DAY, -{5}, {6}) <= {13}"
                    ' Same FechaHasta rule as sale programs; without a limit the fallback loads
                    ' every order line in the view.
                    strSQL = String.Format(strBaseSelect, oData.IDOrigen, oData.Identificador, oData.IDDocumento, oData.IDArticulo, oData.Cantidad, oData.DiferenciaFechas, oData.Fecha, oData.CantidadOF, oData.FechaFin, oData.IDCliente, Quoted(oData.IDUsuario.ToString), oData.NDocumento, oData.ViewName, Quoted(Format(oParam.FechaHasta, "yyyyMMdd")))
                End If
            Case TipoInsertCompra.Prevision
                oData = New DataTablaPlan(5, data.IDUsuario, "vPlanifPrevisionCompras")
                oData.Identificador = "IDLineaPrevision"
                oData.IDDocumento = "IDPrevision"
                oData.NDocumento = "IDPrevision"
                oData.IDArticulo = "IDArticulo"
                oData.IDCliente = "NULL"
                oData.Cantidad = "QPrevista"
                oData.DiferenciaFechas = 0
                oData.Fecha = "FechaPrevision"
                oData.CantidadOF = 0
                oData.FechaFin = "NULL"
                ' The forecast view is filtered by its own IDUsuario column, so the user GUID
                ' fills both {10} and {13}.
                strBaseSelect &= " WHERE IDUsuario = {13}"
                ' No date shift: DiferenciaFechas is 0, so forecasts keep FechaPrevision as their
                ' plan date.
                strSQL = String.Format(strBaseSelect, oData.IDOrigen, oData.Identificador, oData.IDDocumento, oData.IDArticulo, oData.Cantidad, oData.DiferenciaFechas, oData.Fecha, oData.CantidadOF, oData.FechaFin, oData.IDCliente, Quoted(oData.IDUsuario.ToString), oData.NDocumento, oData.ViewName, Quoted(data.IDUsuario.ToString))

            Case TipoInsertCompra.OrdenFabricacion
                oData = New DataTablaPlan(0, data.IDUsuario, "vPlanifOrdenFabricacion")
                oData.Identificador = "IDOrden"
                oData.IDDocumento = "IDOrden"
                oData.NDocumento = "NOrden"
                oData.IDArticulo = "LTRIM(RTRIM(IDArticulo))"
                ' Manufacturing orders get a quoted literal as customer, so every such row shows
                ' the same text.
                oData.IDCliente = "'Sin Cliente'"
                oData.Cantidad = "Cantidad"
                oData.DiferenciaFechas = 0
                ' These rows carry the start date as Fecha, the quantity to make as CantidadOF and
                ' the end date as FechaFin; AjustesOrigenPlanificacion refreshes both dates after
                ' it moves an order.
                oData.Fecha = "FechaInicio"
                oData.CantidadOF = "QFabricar"
                oData.FechaFin = "FechaFin"

                ' IDParamStr is inserted unquoted after NOrden =, so it must already be a valid
                ' SQL literal.
                If Length(data.IDParamStr) > 0 Then
                    strBaseSelect &= " WHERE NOrden = {13}"
                    strSQL = String.Format(strBaseSelect, oData.IDOrigen, oData.Identificador, oData.IDDocumento, oData.IDArticulo, oData.Cantidad, oData.DiferenciaFechas, oData.Fecha, oData.CantidadOF, oData.FechaFin, oData.IDCliente, Quoted(oData.IDUsuario.ToString), oData.NDocumento, oData.ViewName, data.IDParamStr)
                Else
                    strSQL = String.Format(strBaseSelect, oData.IDOrigen, oData.Identificador, oData.IDDocumento, oData.IDArticulo, oData.Cantidad, oData.DiferenciaFechas, oData.Fecha, oData.CantidadOF, oData.FechaFin, oData.IDCliente, Quoted(oData.IDUsuario.ToString), oData.NDocumento, oData.ViewName)
                End If

            Case TipoInsertCompra.OrdenFabricacionIntermedios
                oData = New DataTablaPlan(0, data.IDUsuario, "vPlanifOrdenFabricacionIntermedio")
                oData.Identificador = "IDOrden"
                oData.IDDocumento = "IDOrden"
                oData.NDocumento = "NOrden"
                oData.IDArticulo = "LTRIM(RTRIM(IDArticulo))"
                oData.IDCliente = "'Sin Cliente'"
                oData.Cantidad = "Cantidad"
                oData.DiferenciaFechas = 0
                oData.Fecha = "FechaInicio"
                oData.CantidadOF = "QFabricar"
                oData.FechaFin = "FechaFin"

                If Length(data.IDParamStr) > 0 Then
                    ' Here IDParamStr is wrapped in parentheses for IN, so it is expected to be a
                    ' comma-separated list of SQL literals; for example 'A','B' becomes NOrden IN
                    ' ('A','B').
                    strBaseSelect &= " WHERE NOrden IN {13}"
                    strSQL = String.Format(strBaseSelect, oData.IDOrigen, oData.Identificador, oData.IDDocumento, oData.IDArticulo, oData.Cantidad, oData.DiferenciaFechas, oData.Fecha, oData.CantidadOF, oData.FechaFin, oData.IDCliente, Quoted(oData.IDUsuario.ToString), oData.NDocumento, oData.ViewName, "(" & data.IDParamStr & ")")
                Else
                    strSQL = String.Format(strBaseSelect, oData.IDOrigen, oData.Identificador, oData.IDDocumento, oData.IDArticulo, oData.Cantidad, oData.DiferenciaFechas, oData.Fecha, oData.CantidadOF, oData.FechaFin, oData.IDCliente, Quoted(oData.IDUsuario.ToString), oData.NDocumento, oData.ViewName)
                End If


            ' Construction, maintenance, reorder-point and transfer-request cases never set
            ' strSQL; the fallback after the Select builds their query with no filter.
            Case TipoInsertCompra.CompraObra
                oData = New DataTablaPlan(8, data.IDUsuario, "vPlanifCompraObra")
                oData.Identificador = "IDLineaMaterial"
                oData.IDDocumento = "IDObra"
                oData.NDocumento = "NObra"
                oData.IDArticulo = "IDMaterial"
                oData.IDCliente = "NULL"
                oData.Cantidad = "Cantidad"
                oData.DiferenciaFechas = 0
                oData.Fecha = "FechaEntrega"
                oData.CantidadOF = 0
                oData.FechaFin = "NULL"

            Case TipoInsertCompra.CompraMantenimiento
                oData = New DataTablaPlan(9, data.IDUsuario, "vPlanifCompraMantenimiento")
                oData.Identificador = "IDMntoOTPrev"
                oData.IDDocumento = "IDOT"
                oData.NDocumento = "NROT"
                oData.IDArticulo = "IDArticulo"
                oData.IDCliente = "NULL"
                oData.Cantidad = "Cantidad"
                oData.DiferenciaFechas = 0
                oData.Fecha = "FechaEntrega"
                oData.CantidadOF = 0
                oData.FechaFin = "NULL"

            Case TipoInsertCompra.NecesidadesPT
                oData = New DataTablaPlan(16, data.IDUsuario, "vPlanifPuntoPedido")
                ' Reorder-point rows use the constant 0 as Identificador, the warehouse as
                ' document and PuntoPedido as quantity; Fecha is NULL, so DATEADD yields a NULL
                ' plan date.
                oData.Identificador = "0"
                oData.IDDocumento = "IDAlmacen"
                oData.NDocumento = "IDAlmacen"
                oData.IDArticulo = "IDArticulo"
                oData.IDCliente = "NULL"
                oData.Cantidad = "PuntoPedido"
                oData.DiferenciaFechas = 0
                oData.Fecha = "NULL"
                oData.CantidadOF = 0
                oData.FechaFin = "NULL"

            Case TipoInsertCompra.NecesidadesIntermedios
                oData = New DataTablaPlan(16, data.IDUsuario, "vPlanifPuntoPedidoIntermedio")
                oData.Identificador = "0"
                oData.IDDocumento = "IDAlmacen"
                oData.NDocumento = "IDAlmacen"
                oData.IDArticulo = "IDArticulo"
                oData.IDCliente = "NULL"
                oData.Cantidad = "PuntoPedido"
                oData.DiferenciaFechas = 0
                oData.Fecha = "NULL"
                oData.CantidadOF = 0
                oData.FechaFin = "NULL"

            Case TipoInsertCompra.SolicitudTrasnPT
                oData = New DataTablaPlan(18, data.IDUsuario, "vPlanifSolicitudTransferenciaPT")
                oData.Identificador = "IdSolicitudLinea"
                oData.IDDocumento = "IdSolicitud"
                oData.NDocumento = "NSolicitud"
                oData.IDArticulo = "IDArticulo"
                oData.IDCliente = "NULL"
                oData.Cantidad = "Cantidad"
                oData.DiferenciaFechas = 0
                oData.Fecha = "FechaPrevistaNecesidad"
                oData.CantidadOF = 0
                oData.FechaFin = "NULL"

            Case TipoInsertCompra.SolicitudTrasnIntermedios
                oData = New DataTablaPlan(18, data.IDUsuario, "vPlanifSolicitudTransferenciaIntermedio")
                oData.Identificador = "IdSolicitudLinea"
                oData.IDDocumento = "IdSolicitud"
                oData.NDocumento = "NSolicitud"
                oData.IDArticulo = "IDArticulo"
                oData.IDCliente = "NULL"
                oData.Cantidad = "Cantidad"
                oData.DiferenciaFechas = 0
                oData.Fecha = "FechaPrevistaNecesidad"
                oData.CantidadOF = 0
                oData.FechaFin = "NULL"

            Case TipoInsertCompra.OrdenCompra
                oData = New DataTablaPlan(1, data.IDUsuario, "vPlanifOrdenCompra")
                oData.Identificador = "IDLineaPedido"
                oData.IDDocumento = "IDPedido"
                oData.NDocumento = "NPedido"
                oData.IDArticulo = "LTRIM(RTRIM(IDArticulo))"
                oData.IDCliente = "NULL"
                oData.Cantidad = "Cantidad"
                oData.DiferenciaFechas = 0
                oData.Fecha = "FechaEntrega"
                oData.CantidadOF = 0
                oData.FechaFin = "NULL"
                ' IDParamInt 0 means no filter; any other value restricts the load to that single
                ' IDPedido.
                If Not data.IDParamInt = 0 Then
                    strBaseSelect &= " WHERE IDPedido = {13}"
                    ' IDParamInt is numeric, so it goes into {13} unquoted.
                    strSQL = String.Format(strBaseSelect, oData.IDOrigen, oData.Identificador, oData.IDDocumento, oData.IDArticulo, oData.Cantidad, oData.DiferenciaFechas, oData.Fecha, oData.CantidadOF, oData.FechaFin, oData.IDCliente, Quoted(oData.IDUsuario.ToString), oData.NDocumento, oData.ViewName, data.IDParamInt)
                Else
                    strSQL = String.Format(strBaseSelect, oData.IDOrigen, oData.Identificador, oData.IDDocumento, oData.IDArticulo, oData.Cantidad, oData.DiferenciaFechas, oData.Fecha, oData.CantidadOF, oData.FechaFin, oData.IDCliente, Quoted(oData.IDUsuario.ToString), oData.NDocumento, oData.ViewName)
                End If

            Case TipoInsertCompra.OrdenCompraIntermedios
                oData = New DataTablaPlan(1, data.IDUsuario, "vPlanifOrdenCompraIntermedio")
                oData.Identificador = "IDLineaPedido"
                oData.IDDocumento = "IDPedido"
                oData.NDocumento = "NPedido"
                oData.IDArticulo = "LTRIM(RTRIM(IDArticulo))"
                oData.IDCliente = "NULL"
                oData.Cantidad = "Cantidad"
                oData.DiferenciaFechas = 0
                oData.Fecha = "FechaEntrega"
                oData.CantidadOF = 0
                oData.FechaFin = "NULL"
                If Not data.IDParamInt = 0 Then
                    strBaseSelect &= " WHERE IDPedido = {13}"
                    strSQL = String.Format(strBaseSelect, oData.IDOrigen, oData.Identificador, oData.IDDocumento, oData.IDArticulo, oData.Cantidad, oData.DiferenciaFechas, oData.Fecha, oData.CantidadOF, oData.FechaFin, oData.IDCliente, Quoted(oData.IDUsuario.ToString), oData.NDocumento, oData.ViewName, data.IDParamInt)
                Else
                    strSQL = String.Format(strBaseSelect, oData.IDOrigen, oData.Identificador, oData.IDDocumento, oData.IDArticulo, oData.Cantidad, oData.DiferenciaFechas, oData.Fecha, oData.CantidadOF, oData.FechaFin, oData.IDCliente, Quoted(oData.IDUsuario.ToString), oData.NDocumento, oData.ViewName)
                End If

            Case TipoInsertCompra.SolicitudCompra
                oData = New DataTablaPlan(7, data.IDUsuario, "vPlanifSolicitudCompra")
                oData.Identificador = "IDLineaSolicitud"
                oData.IDDocumento = "IDSolicitud"
                oData.NDocumento = "IDSolicitud"
                oData.IDArticulo = "IDArticulo"
                oData.IDCliente = "NULL"
                oData.Cantidad = "Cantidad"
                oData.DiferenciaFechas = 0
                oData.Fecha = "FechaEntrega"
                oData.CantidadOF = 0
                oData.FechaFin = "NULL"
                ' A non-empty IDParamStr restricts the load to one request and is quoted as a
                ' string literal, so one call covers one request ID.
                If Length(data.IDParamStr) > 0 Then
                    strBaseSelect &= " WHERE IDSolicitud = {13}"
                    strSQL = String.Format(strBaseSelect, oData.IDOrigen, oData.Identificador, oData.IDDocumento, oData.IDArticulo, oData.Cantidad, oData.DiferenciaFechas, oData.Fecha, oData.CantidadOF, oData.FechaFin, oData.IDCliente, Quoted(oData.IDUsuario.ToString), oData.NDocumento, oData.ViewName, Quoted(data.IDParamStr))
                Else
                    strSQL = String.Format(strBaseSelect, oData.IDOrigen, oData.Identificador, oData.IDDocumento, oData.IDArticulo, oData.Cantidad, oData.DiferenciaFechas, oData.Fecha, oData.CantidadOF, oData.FechaFin, oData.IDCliente, Quoted(oData.IDUsuario.ToString), oData.NDocumento, oData.ViewName)
                End If

            Case TipoInsertCompra.ProgramaCompra
                oData = New DataTablaPlan(2, data.IDUsuario, "vPlanifProgramaCompra")
                oData.Identificador = "IDLineaPrograma"
                oData.IDDocumento = "IDPrograma"
                oData.NDocumento = "IDPrograma"
                oData.IDArticulo = "IDArticulo"
                oData.IDCliente = "NULL"
                oData.Cantidad = "Cantidad"
                oData.DiferenciaFechas = 0
                oData.Fecha = "FechaEntrega"
                oData.CantidadOF = 0
                oData.FechaFin = "NULL"
                ' Same single-document rule as purchase requests, keyed by IDPrograma.
                If Length(data.IDParamStr) > 0 Then
                    strBaseSelect &= " WHERE IDPrograma = {13}"
                    strSQL = String.Format(strBaseSelect, oData.IDOrigen, oData.Identificador, oData.IDDocumento, oData.IDArticulo, oData.Cantidad, oData.DiferenciaFechas, oData.Fecha, oData.CantidadOF, oData.FechaFin, oData.IDCliente, Quoted(oData.IDUsuario.ToString), oData.NDocumento, oData.ViewName, Quoted(data.IDParamStr))
                Else
                    strSQL = String.Format(strBaseSelect, oData.IDOrigen, oData.Identificador, oData.IDDocumento, oData.IDArticulo, oData.Cantidad, oData.DiferenciaFechas, oData.Fecha, oData.CantidadOF, oData.FechaFin, oData.IDCliente, Quoted(oData.IDUsuario.ToString), oData.NDocumento, oData.ViewName)
                End If

            ' Intermediate purchase programs read their own view but produce rows with the same
            ' origin code and column mapping as ordinary purchase programs.
            Case TipoInsertCompra.ProgramaCompraIntermedios
                oData = New DataTablaPlan(2, data.IDUsuario, "vPlanifProgramaCompraIntermedio")
                oData.Identificador = "IDLineaPrograma"
                oData.IDDocumento = "IDPrograma"
                oData.NDocumento = "IDPrograma"
                oData.IDArticulo = "IDArticulo"
                oData.IDCliente = "NULL"
                oData.Cantidad = "Cantidad"
                oData.DiferenciaFechas = 0
                oData.Fecha = "FechaEntrega"
                oData.CantidadOF = 0
                oData.FechaFin = "NULL"
                If Length(data.IDParamStr) > 0 Then
                    strBaseSelect &= " WHERE IDPrograma = {13}"
                    strSQL = String.Format(strBaseSelect, oData.IDOrigen, oData.Identificador, oData.IDDocumento, oData.IDArticulo, oData.Cantidad, oData.DiferenciaFechas, oData.Fecha, oData.CantidadOF, oData.FechaFin, oData.IDCliente, Quoted(oData.IDUsuario.ToString), oData.NDocumento, oData.ViewName, Quoted(data.IDParamStr))
                Else
                    strSQL = String.Format(strBaseSelect, oData.IDOrigen, oData.Identificador, oData.IDDocumento, oData.IDArticulo, oData.Cantidad, oData.DiferenciaFechas, oData.Fecha, oData.CantidadOF, oData.FechaFin, oData.IDCliente, Quoted(oData.IDUsuario.ToString), oData.NDocumento, oData.ViewName)
                End If


            Case TipoInsertCompra.NecesidadesCompra
                oData = New DataTablaPlan(16, data.IDUsuario, "vPlanifPuntoPedidoCompra")
                oData.Identificador = "0"
                oData.IDDocumento = "IDAlmacen"
                oData.NDocumento = "IDAlmacen"
                oData.IDArticulo = "IDArticulo"
                oData.IDCliente = "NULL"
                oData.Cantidad = "PuntoPedido"
                oData.DiferenciaFechas = 0
                oData.Fecha = "NULL"
                oData.CantidadOF = 0
                oData.FechaFin = "NULL"

            Case TipoInsertCompra.SolicitudTrasnCompra
                oData = New DataTablaPlan(18, data.IDUsuario, "vPlanifSolicitudTransferenciaCompra")
                oData.Identificador = "IdSolicitudLinea"
                oData.IDDocumento = "IdSolicitud"
                oData.NDocumento = "NSolicitud"
                oData.IDArticulo = "IDArticulo"
                oData.IDCliente = "NULL"
                oData.Cantidad = "Cantidad"
                oData.DiferenciaFechas = 0
                oData.Fecha = "FechaPrevistaNecesidad"
                oData.CantidadOF = 0
                oData.FechaFin = "NULL"

            ' An unknown type leaves strSQL empty and oData Nothing, so the guards below skip both
            ' the fallback and the query.
            Case Else
                strSQL = String.Empty

        End Select

        'Ejecutamos la creación con el script SQL
        If Length(strSQL) = 0 AndAlso Not oData Is Nothing Then
            ' Fallback for cases that only filled oData: the base template with no WHERE, so the
            ' whole view is loaded.
            strSQL = String.Format(strBaseSelect, oData.IDOrigen, oData.Identificador, oData.IDDocumento, oData.IDArticulo, oData.Cantidad, oData.DiferenciaFechas, oData.Fecha, oData.CantidadOF, oData.FechaFin, oData.IDCliente, Quoted(oData.IDUsuario.ToString), oData.NDocumento, oData.ViewName)
        End If

        ' The data context and the query run only when a statement exists; otherwise the shared
        ' list is left as it was.
        If Length(strSQL) > 0 Then
            ' Asignamos a los datos unsa conexion
            Dim mdc As New MRPComprasDataContext(AdminData.GetConnectionString)

            ' Recogemos la lista de infomacion del proceso que retorno el último
            ' proceso empleado para la planificación
            Dim oInfoList As ProcessInfoPlanCompras = services.GetService(Of ProcessInfoPlanCompras)()
            ' Ejecutamos la consulta sobre los datos y los datos devueltos por la
            ' consulta directa en BBDD estos son volcados a la lista
            Dim oList As List(Of tbPlanifPlanCompras) = (From item In mdc.ExecuteQuery(Of tbPlanifPlanCompras)(strSQL) Select item).ToList

            ' Agrupamos las colecciones de datos
            Dim oEnList As IEnumerable(Of tbPlanifPlanCompras) = oInfoList.List.Union(oList, New PlanComprasComparer)
            ' Union keeps the existing list first and adds incoming rows that PlanComprasComparer
            ' does not match by IDLineaPlan; it also drops duplicates already present. Because
            ' NEWID() gives every selected row a fresh IDLineaPlan, new rows are in practice
            ' appended. Union is deferred, and ToList below is what runs it.
            If Not oEnList Is Nothing Then
                ' A new list object replaces the one held by the shared ProcessInfoPlanCompras, so
                ' callers must reread oInfoList.List rather than keep an earlier reference to it.
                oInfoList.List = oEnList.ToList
            End If

        End If

    End Sub

    ''' <summary>
    ''' Marks the session user's plan rows whose Tratado is NULL or 0 as 1; the filter is user AND
    ''' (NULL OR 0), so rows already holding another value are not touched.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarPlanComprasTratados(ByVal data As Object, ByVal services As ServiceProvider)
        Dim oFil As New Filter
        oFil.Add(New GuidFilterItem("IDUsuario", AdminData.GetSessionInfo.UserID))
        Dim oFil2 As New Filter(FilterUnionOperator.Or)
        oFil2.Add(New IsNullFilterItem("Tratado"))
        oFil2.Add(New NumberFilterItem("Tratado", 0))
        oFil.Add(oFil2)
        AdminData.Execute("UPDATE tbPlanifPlanCompras SET Tratado = 1 WHERE " & AdminData.ComposeFilter(oFil), ExecuteCommand.Execute, False)
    End Sub

    ''' <summary>
    ''' Serializable holder for a supplier's reference, description, price, purchase unit and
    ''' optional conversion factor; it has no logic.
    ''' </summary>
    <Serializable()> _
    Public Class StArtProv
        Public StrRefProv As String
        Public StrDescProv As String
        Public DblPrecio As Double
        Public IDUDCompra As String
        Public Factor As Nullable(Of Double)
    End Class

    ''' <summary>
    ''' Bundles the working lists and calendar cache for level adjustment; the lists are reference
    ''' types, so changes made through this object are seen by whoever passed them in.
    ''' </summary>
    Public Class DataAjustePorNiveles

        Public TempFechas As List(Of tbPlanifTempFechasCompras)
        Public AlmacenTrabajo As List(Of tbPlanifAlmacenTrabajoCompras)
        Public PlanCompras As List(Of tbPlanifPlanCompras)
        Public CacheCalendario As CacheCalendario
        Public ActualizarPlan As Boolean

        Public Sub New(ByVal TempFechas As List(Of tbPlanifTempFechasCompras), ByVal AlmacenTrabajo As List(Of tbPlanifAlmacenTrabajoCompras), _
                        ByVal PlanCompras As List(Of tbPlanifPlanCompras), ByVal CacheCalendario As CacheCalendario, ByVal ActualizarPlan As Boolean)
            Me.TempFechas = TempFechas
            Me.AlmacenTrabajo = AlmacenTrabajo
            Me.PlanCompras = PlanCompras
            Me.CacheCalendario = CacheCalendario
            Me.ActualizarPlan = ActualizarPlan
        End Sub

    End Class

    ''' <summary>
    ''' Shared accumulator registered in the service provider. Each ActualizacionTablaPlanCompras
    ''' call merges into List and ActualizarCambioPlanificacion bulk-copies it; it starts empty.
    ''' </summary>
    <Serializable()> _
     Public Class ProcessInfoPlanCompras
        Public List As List(Of tbPlanifPlanCompras) = New List(Of tbPlanifPlanCompras)
    End Class

    ''' <summary>
    ''' Arguments for ActualizacionTablaPlanCompras. Pec affects only sale programs and sale orders;
    ''' IDParamStr restricts manufacturing orders, purchase requests and purchase programs;
    ''' IDParamInt restricts purchase orders. An empty string or 0 means no restriction.
    ''' </summary>
    <Serializable()> _
    Public Class DataActuaTablaPlanCompras
        Public IDTipo As TipoInsertCompra
        Public IDUsuario As Guid
        Public Pec As Integer
        Public IDParamStr As String
        Public IDParamInt As Integer
        Public Sub New()
        End Sub
        Public Sub New(ByVal IDTipo As TipoInsertCompra, ByVal IDUsuario As Guid, Optional ByVal Pec As Integer = 0, Optional ByVal IDParamStr As String = "", Optional ByVal IDParamInt As Integer = 0)
            Me.IDTipo = IDTipo
            Me.IDUsuario = IDUsuario
            Me.Pec = Pec
            Me.IDParamStr = IDParamStr
            Me.IDParamInt = IDParamInt
        End Sub
    End Class

    ''' <summary>
    ''' Equality used by the Union that merges plan rows: two rows match only when their IDLineaPlan
    ''' matches, and every other field is ignored.
    ''' </summary>
    Public Class PlanComprasComparer
        Implements IEqualityComparer(Of tbPlanifPlanCompras)

        Public Overloads Function Equals(ByVal x As tbPlanifPlanCompras, ByVal y As tbPlanifPlanCompras) As Boolean Implements System.Collections.Generic.IEqualityComparer(Of tbPlanifPlanCompras).Equals
            ' The same reference, including both Nothing, counts as equal; exactly one Nothing
            ' does not.
            If x Is y Then Return True
            If x Is Nothing OrElse y Is Nothing Then
                Return False
            End If
            Return x.IDLineaPlan = y.IDLineaPlan
        End Function

        ''' <summary>
        ''' Must stay consistent with Equals: rows with equal IDLineaPlan have to produce equal
        ''' hashes for Union to detect them.
        ''' </summary>
        Public Overloads Function GetHashCode(ByVal obj As tbPlanifPlanCompras) As Integer Implements System.Collections.Generic.IEqualityComparer(Of tbPlanifPlanCompras).GetHashCode
            If obj Is Nothing Then
                Return 0
            End If
            ' Nothing and Guid.Empty both hash to 0, which keeps equal keys on equal hashes.
            Return If(obj.IDLineaPlan.Equals(Guid.Empty), 0, obj.IDLineaPlan.GetHashCode)
        End Function
    End Class


#End Region

#Region "Planificar necesidades"

    ''' <summary>
    ''' Input for CalcularNecesidades. Both lists are appended to in place; FechaI is the date the
    ''' parent need falls due, PlazoFabricacion the root's own lead time, and Nivel an offset added
    ''' to every component's structure level.
    ''' </summary>
    <Serializable()> _
    Public Class DataCalcularNecesidades
        Public AlmacenTrabajo As List(Of tbPlanifAlmacenTrabajoCompras)
        Public TempFechas As List(Of tbPlanifTempFechasCompras)
        Public IDArticulo As String
        Public LineaPlan As Guid
        Public FechaI As Date
        Public PlazoFabricacion As Double
        Public Cantidad As Double
        Public IDOrigen As Integer
        Public Nivel As Integer
        Public CacheCalendario As CacheCalendario

        Public Sub New()
        End Sub

        Public Sub New(ByVal AlmacenTrabajo As List(Of tbPlanifAlmacenTrabajoCompras), _
                       ByVal TempFechas As List(Of tbPlanifTempFechasCompras), _
                       ByVal IDArticulo As String, _
                       ByVal LineaPlan As Guid, _
                       ByVal FechaI As Date, _
                       ByVal PlazoFabricacion As Double, _
                       ByVal Cantidad As Double, _
                       ByVal IDOrigen As Integer, _
                       ByVal Nivel As Integer, _
                       ByVal CacheCalendario As CacheCalendario)

            Me.AlmacenTrabajo = AlmacenTrabajo
            Me.TempFechas = TempFechas
            Me.IDArticulo = IDArticulo
            Me.LineaPlan = LineaPlan
            Me.FechaI = FechaI
            Me.PlazoFabricacion = PlazoFabricacion
            Me.Cantidad = Cantidad
            Me.IDOrigen = IDOrigen
            Me.Nivel = Nivel
            Me.CacheCalendario = CacheCalendario
        End Sub
    End Class

    ''' <summary>
    ''' Explodes an article's structure into dated component needs. Rows are walked in ID order:
    ''' each row's gross quantity per root unit is its own quantity with scrap times its parent's,
    ''' lead time accumulates down the tree, and the need date is FechaI minus that lead time on the
    ''' calendar. Each component gets a tbPlanifTempFechasCompras row linked to its parent. An
    ''' article without structure adds nothing.
    ''' </summary>
    <Task()> Public Shared Sub CalcularNecesidades(ByVal data As DataCalcularNecesidades, ByVal services As ServiceProvider)
        Dim gIDUsuario As Guid = AdminData.GetSessionInfo.UserID
        Dim oDataEst As New General.DataObtenerEstExp(data.IDArticulo, False)
        Dim oExplosion As ExplosionArticuloInfo = services.GetService(Of ExplosionArticuloInfo)()
        Dim lstEstructura As List(Of DataPlanifEstructuraExplosion) = oExplosion.GetListExplosionArticulo(oDataEst)

        If Not lstEstructura Is Nothing AndAlso lstEstructura.Count > 0 Then
            'Niveles de la estructura, el nivel 0 es el artículo raíz
            Dim Niveles As New Dictionary(Of Integer, General.NivelEstructura)
            ' Root entry under key 0: unit gross 1 and the root's own lead time, so first-level
            ' components multiply by 1 and add the root's lead time.
            Dim NivelRaiz As New General.NivelEstructura
            NivelRaiz.CantBrutaUnitaria = 1
            NivelRaiz.Plazo = data.PlazoFabricacion
            Niveles.Add(0, NivelRaiz)

            'Damos de alta en el almacén de trabajo los componentes que aún no están
            Dim ArticulosTratados As List(Of String) = (From c In data.AlmacenTrabajo Select c.IDArticulo).Distinct.ToList
            ' Only components not yet in the working store are registered, in one filtered call,
            ' before the per-row AltaAlmacenTrabajo calls below.
            Dim ArticulosNuevos As List(Of String) = (From c In lstEstructura Where Not ArticulosTratados.Contains(c.IdComponente) Select c.IdComponente).Distinct.ToList
            If ArticulosNuevos.Any Then
                Dim oFil As New Filter
                oFil.Add(New InListFilterItem("IDArticulo", ArticulosNuevos.Cast(Of Object).ToArray, FilterType.String))
                Dim oDataAlta As New AlmacenTrabajoCompras.DataAltaAlmacenTrabajo(data.AlmacenTrabajo, oFil)
                ProcessServer.ExecuteTask(Of AlmacenTrabajoCompras.DataAltaAlmacenTrabajo)(AddressOf AlmacenTrabajoCompras.AltaAlmacenTrabajoNew, oDataAlta, services)
            End If

            ' Sorting by ID relies on each parent row having a lower ID than its children, so
            ' Niveles(intIDPadre) already holds the parent; top-level rows point at 0. A missing
            ' key throws KeyNotFoundException.
            For Each dr As DataPlanifEstructuraExplosion In lstEstructura.OrderBy(Function(x) x.ID).ToList
                ' Merma is a percentage added to the quantity: Cantidad 2 with Merma 10 gives 2 ×
                ' 1.1 = 2.2 per unit of the parent.
                Dim dblCantUnitaria As Double = CDbl(dr.Cantidad * (1 + dr.Merma / 100))
                Dim intNivel As Integer = dr.Nivel
                Dim intID As Integer = dr.ID
                Dim intIDPadre As Integer = dr.IDPadre
                Dim NivelPadre As General.NivelEstructura = Niveles(intIDPadre)

                ' The component is registered at its structure level plus data.Nivel, and its
                ' planning data comes back for the lead-time rules.
                Dim oDataArt As New AlmacenTrabajoCompras.DataAltaAlmacenTrabajo(data.AlmacenTrabajo, dr.IdComponente, intNivel + data.Nivel)
                Dim ArtInfo As ArticuloPlanificacionInfo = ProcessServer.ExecuteTask(Of AlmacenTrabajoCompras.DataAltaAlmacenTrabajo, ArticuloPlanificacionInfo)(AddressOf AlmacenTrabajoCompras.AltaAlmacenTrabajo, oDataArt, services)

                Dim Nivel As New General.NivelEstructura
                Nivel.CantBrutaUnitaria = dblCantUnitaria * NivelPadre.CantBrutaUnitaria
                ' Example: parent gross 1.5 per root unit and own 2.2 give 3.3; with data.Cantidad
                ' 50 the need is 165.
                Dim dblCantidad As Double = Nivel.CantBrutaUnitaria * data.Cantidad

                'Cálculo del plazo acumulado
                If ArtInfo.Fabrica Then
                    ' Factor 0: a fixed manufacturing lead time is stacked on the parent's.
                    If ArtInfo.Factor = 0 Then
                        Nivel.Plazo = ArtInfo.PlazoFabricacion + NivelPadre.Plazo
                    Else
                        If ArtInfo.FactorFabrica = 0 Then
                            ' Lot-proportional time applies only when the quantity reaches the
                            ' lot. Example: PlazoFabricacion 4, Lote 40, quantity 110 gives 4 / 40
                            ' × 110 = 11 plus the parent's time. Lote 0 or a lot above the
                            ' quantity keeps the flat 4, which also avoids dividing by zero.
                            If ArtInfo.Lote > dblCantidad OrElse ArtInfo.Lote = 0 Then
                                Nivel.Plazo = ArtInfo.PlazoFabricacion + NivelPadre.Plazo
                            Else
                                Nivel.Plazo = ArtInfo.PlazoFabricacion / ArtInfo.Lote * dblCantidad + NivelPadre.Plazo
                            End If
                        Else
                            ' FactorFabrica adds time per unit on top of the fixed time: 4 + 0.1 ×
                            ' 110 = 15, plus the parent's time.
                            Nivel.Plazo = ArtInfo.PlazoFabricacion + ArtInfo.FactorFabrica * dblCantidad + NivelPadre.Plazo
                        End If
                    End If
                Else
                    ' A phantom passes its parent's lead time on unchanged; any other
                    ' non-manufactured article adds its own PlazoFabricacion.
                    If ArtInfo.Fantasma Then
                        Nivel.Plazo = NivelPadre.Plazo
                    Else
                        Nivel.Plazo = ArtInfo.PlazoFabricacion + NivelPadre.Plazo
                    End If
                End If

                ' The calendar cache steps back from FechaI by the accumulated lead time to give
                ' the date the component is needed.
                Dim FechaNecesidad As Date = data.CacheCalendario.RestarFechaCalendario(data.FechaI, Nivel.Plazo)

                Dim TempFecha As New tbPlanifTempFechasCompras
                ' The ID comes from IncrementarContadorRegistros and is also kept in Nivel.ID, so
                ' children can point at it.
                TempFecha.ID = ProcessServer.ExecuteTask(Of Object, Integer)(AddressOf General.IncrementarContadorRegistros, Nothing, services)
                TempFecha.IDUsuario = gIDUsuario
                TempFecha.IDArticulo = ArtInfo.IDArticulo
                TempFecha.IDArticuloAnterior = dr.IDArticuloAnterior
                TempFecha.FechaNecesidad = FechaNecesidad
                TempFecha.CantidadUnitaria = CDec(dblCantUnitaria)
                TempFecha.Cantidad = CDec(dblCantidad)
                ' Net quantity starts equal to the gross one and AporteStock at 0; no stock has
                ' been netted at this point.
                TempFecha.CantidadNeta = CDec(dblCantidad)
                ' First-level rows take the caller's IDOrigen, deeper rows their parent's
                ' TempFecha ID, so each row chains back toward the plan line.
                If intNivel = 1 Then
                    TempFecha.IDOrigen = data.IDOrigen
                Else
                    TempFecha.IDOrigen = NivelPadre.ID
                End If
                TempFecha.IDLineaPlan = data.LineaPlan
                TempFecha.AporteStock = 0
                Nivel.ID = TempFecha.ID
                data.TempFechas.Add(TempFecha)
                ' Storing Nivel under this row's ID lets later children find it as their parent.
                Niveles.Add(intID, Nivel)
            Next
        End If
    End Sub

#End Region

#Region "Mantenimiento compras"

    ''' <summary>
    ''' Returns all of the session user's plan rows, ordered by IDLineaPlan.
    ''' </summary>
    <Task()> Public Shared Function ObtenerPlanCompras(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Return New PlanificacionCompras().Filter(New GuidFilterItem("IDUsuario", AdminData.GetSessionInfo.UserID), "IDLineaPlan", Nothing)
    End Function

    <Serializable()> _
    Public Class DataObtenerDatosPlanCompras
        Public Tipo As EnumGridAgrup
        Public FilGrid As Filter
        Public Sub New()
        End Sub
        Public Sub New(ByVal Tipo As EnumGridAgrup, ByVal FilGrid As Filter)
            Me.Tipo = Tipo
            Me.FilGrid = FilGrid
        End Sub
    End Class

    ''' <summary>
    ''' Picks the detail view, ordered by article and need, or the grouped view for both grouped
    ''' modes, with no order. Any other Tipo leaves strFrom empty. The user filter is added to the
    ''' caller's Filter object, which is modified in place.
    ''' </summary>
    <Task()> Public Shared Function ObtenerDatosPlanCompras(ByVal data As DataObtenerDatosPlanCompras, ByVal services As ServiceProvider) As DataTable
        Dim strFrom As String = String.Empty
        Dim strOrder As String = String.Empty

        Select Case data.Tipo
            Case EnumGridAgrup.GridVisible
                strFrom = "vFrmMntoPlanifCompras"
                strOrder = "IDArticulo, IDNecesidad"
            Case EnumGridAgrup.GridAgrupada, EnumGridAgrup.GridAgrupadaInt
                strFrom = "vFrmMntoPlanifComprasAgrup"
        End Select

        data.FilGrid.Add(New GuidFilterItem("IDUsuario", AdminData.GetSessionInfo.UserID))
        Return New DataEngine().Filter(strFrom, data.FilGrid, , strOrder, False, False)
    End Function

    ''' <summary>
    ''' Delegates to General.GetArticuloDetalle with the flag set to False and returns its table
    ''' unchanged.
    ''' </summary>
    <Task()> Public Shared Function GetPlanifCompraArticuloDetalle(ByVal IDArticulo As String, ByVal services As ServiceProvider) As DataTable
        Dim oData As New General.DataGetArticuloDetalle(IDArticulo, False)
        Dim dtArtDetalle As DataTable = ProcessServer.ExecuteTask(Of General.DataGetArticuloDetalle, DataTable)(AddressOf General.GetArticuloDetalle, oData, services)
        Return dtArtDetalle
    End Function

    ''' <summary>
    ''' Serializable argument holder for an article, a supplier and a quantity; it has no logic.
    ''' </summary>
    <Serializable()> _
    Public Class DataObtenerArtProvPrecio
        Public IDArticulo As String
        Public IDProveedor As String
        Public Cantidad As Double
        Public Sub New()
        End Sub
        Public Sub New(ByVal IDArticulo As String, ByVal IDProveedor As String, ByVal Cantidad As Double)
            Me.IDArticulo = IDArticulo
            Me.IDProveedor = IDProveedor
            Me.Cantidad = Cantidad
        End Sub
    End Class

#End Region

#Region "Agrupar necesidades de compra"

    ''' <summary>
    ''' Dias sets the grouping window length passed to UltFechaGrp; FilNec selects the need rows and
    ''' is extended in place.
    ''' </summary>
    <Serializable()> _
    Public Class DataAgrupNecCompras
        Public Dias As Integer
        Public FilNec As Filter
    End Class

    ''' <summary>
    ''' Groups need rows per article into date windows and writes a summary per group. It saves Dias
    ''' as the user's DiasAgrupacion, loads the filtered needs sorted by article and date, and adds
    ''' up gross, net and returned quantities. Each group is flushed through AnotarGrupo when the
    ''' article changes or a date passes the window end. Need rows are then replaced with their
    ''' IDGrupo set, and the summaries are bulk-copied. Group IDs start at 1 and keep rising across
    ''' articles.
    ''' </summary>
    <Task()> Public Shared Sub AgruparNecesidadesCompras(ByVal data As DataAgrupNecCompras, ByVal services As ServiceProvider)
        Dim gIDUsuario As Guid = AdminData.GetSessionInfo.UserID

        Dim DiasAgrup As Integer = data.Dias

        Dim oParam As New ParamPlanifCompras
        Dim dtParam As DataTable = oParam.SelOnPrimaryKey(gIDUsuario)
        ' The parameter row is keyed by user ID; DiasAgrupacion is saved back so the window length
        ' persists. When no row exists, GenerateError is raised.
        If Not dtParam Is Nothing AndAlso dtParam.Rows.Count > 0 Then
            dtParam.Rows(0)("DiasAgrupacion") = DiasAgrup
            oParam.Update(dtParam)
        Else
            ApplicationService.GenerateError("No se han especificado Parámetros de Compras para el usuario.")
        End If

        ' Comprar comes from ConsiderarLote: when on, the working store's lot size reaches
        ' AnotarGrupo; StockSeguridad makes safety stock part of the target level. GrupoN starts
        ' at 1.
        Dim strOldArt As String = String.Empty, _
            Stock As Double, _
            SS As Double, _
            Lote As Double, _
            CantBr As Double, _
            CantIC As Double, _
            Devolucion As Double, _
            ValCanSol As Double, _
            GrupoN As Integer = 1, _
            Comprar As Boolean = Nz(dtParam.Rows(0)("ConsiderarLote"), False), _
            StockSeguridad As Boolean = Nz(dtParam.Rows(0)("StockSeguridad"), False), _
            FechaI As Date, _
            FechaF As Date, _
            drR As DataRow, _
            NumReg As Integer

        ' One calendar cache is shared by every AnotarGrupo call in this run.
        Dim cc As New CacheCalendario
        'En el caso de que no tuviesemos filtro:
        If data.FilNec Is Nothing Then data.FilNec = New Filter

        ' The same filter, with the user and Necesidad conditions added, drives both the load
        ' below and the DELETE at the end, so exactly the loaded rows are replaced by the bulk
        ' copy.
        data.FilNec.Add(New GuidFilterItem("IDUsuario", gIDUsuario))
        data.FilNec.Add(New IsNullFilterItem("Necesidad", False))

        'Rellenamos una tabla en memoria con los datos del filtro
        Dim dtNec As DataTable = New NecesidadesCompra().Filter(data.FilNec, "IDArticulo, FechaNecesidad, IDNecesidad")

        'Hay que borrar la tabla de NecesidadesCompraAgrup para el usuario actual
        ProcessServer.ExecuteTask(Of Object)(AddressOf NecesidadesCompraAgrup.BorrarComprasAgrup, Nothing, services)

        'Rellenamos la tabla en memoria con los datos de dicha tabla
        Dim dtAgrup As DataTable = ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf NecesidadesCompraAgrup.ObtenerNecCompAgrup, Nothing, services)

        ' The user's working store is loaded once; its row for each article is looked up when the
        ' article changes.
        Dim dtAlmacen As DataTable = New AlmacenTrabajoCompras().Filter(New GuidFilterItem("IDUsuario", gIDUsuario))

        If Not dtNec Is Nothing AndAlso dtNec.Rows.Count > 0 Then

            ' Earliest need date per article among rows with Necesidad > 0; it opens that
            ' article's first window even when earlier rows carry no positive need.
            Dim lstArtNec As List(Of General.ArticuloNecesidad) = (From nd In dtNec _
                                         Where nd("Necesidad") > 0 _
                                         Group nd By idArticulo = nd.Field(Of String)("IDArticulo") Into g = Group _
                                         Select New General.ArticuloNecesidad With {.idArticulo = g.First.Field(Of String)("IDArticulo"), .fechaNecesidad = g.Min(Function(x) x.Field(Of Date)("FechaNecesidad"))}).ToList

            'Recorremos las necesidades de un artículo
            For Each dr As DataRow In dtNec.Rows

                'Cambio de artículo
                If strOldArt <> dr("IDArticulo") Then

                    'Almacenar datos del grupo
                    If NumReg <> 0 Then
                        ' NumReg <> 0 skips a flush before the first article. Argument order maps
                        ' CantIC to QNeta, SS to NivelStock, Stock to StockI, CantBr to Q and
                        ' Devolucion to EnCurso.
                        Dim oArg As New DataAnotarGrupo(dtAgrup, CantIC, SS, Stock, ValCanSol, Lote, CantBr, Devolucion, GrupoN, strOldArt, FechaI, gIDUsuario, drR, cc)
                        ProcessServer.ExecuteTask(Of DataAnotarGrupo)(AddressOf AnotarGrupo, oArg, services)
                        ' After the flush Stock holds the group's closing stock; it is replaced
                        ' below once the new article's stock is loaded.
                        Stock = oArg.StockI

                        'Vaciar cantidades
                        CantBr = 0
                        CantIC = 0
                        Devolucion = 0
                        ' Taking the incremented group number gives the new article's first group
                        ' the next free ID.
                        GrupoN = oArg.IDGrupo ' compruebo el grupo para que sea actualizado
                    End If

                    'Re-asignar la variable de Articulo
                    strOldArt = dr("IDArticulo")

                    'Obtener fecha necesidad del articulo
                    Dim fechaNec As Date = (From item In lstArtNec Where item.idArticulo = strOldArt Select item.fechaNecesidad).FirstOrDefault

                    'Filtro para traer historial
                    If Nz(fechaNec, Date.MinValue) <> Date.MinValue Then
                        ' The article's first window starts at its earliest positive need; if none
                        ' exists, the current row's date is used.
                        FechaI = fechaNec
                    Else
                        FechaI = Nz(dr("FechaNecesidad"), Date.MinValue)
                    End If

                    Dim oDataUlt As New General.DataUltFechaGrp(DiasAgrup, FechaI)
                    ' FechaF is the end of the window of DiasAgrup days starting at FechaI, as
                    ' computed by UltFechaGrp.
                    FechaF = ProcessServer.ExecuteTask(Of General.DataUltFechaGrp, Date)(AddressOf General.UltFechaGrp, oDataUlt, services)

                    'Cargar los datos del Almacen de trabajo
                    drR = (From item In dtAlmacen Where CType(item("IDUsuario"), Guid) = gIDUsuario AndAlso item("IDArticulo") = strOldArt).First
                    ' drR, found just above with First, throws when the article has no
                    ' working-store row for the user; the article match is case-insensitive under
                    ' Option Compare Text. When either option is on, stock, safety stock and lot
                    ' come from that row; otherwise the opening stock is the need row's
                    ' StockInicial.
                    If StockSeguridad OrElse Comprar Then
                        Stock = drR("Stock")
                        SS = IIf(StockSeguridad, drR("StockSeguridad"), 0)
                        Lote = IIf(Comprar, drR("Lote"), 0)
                    Else
                        Stock = dr("StockInicial")
                    End If

                Else
                    ' Same article: with DiasAgrup 0 every row stays in one group; with a positive
                    ' value a row dated after FechaF closes the current group and opens a new
                    ' window starting at its own date.
                    If DiasAgrup > 0 AndAlso dr("FechaNecesidad") > FechaF Then
                        Dim oArg As New DataAnotarGrupo(dtAgrup, CantIC, SS, Stock, ValCanSol, Lote, CantBr, Devolucion, GrupoN, strOldArt, FechaI, gIDUsuario, drR, cc)
                        ProcessServer.ExecuteTask(Of DataAnotarGrupo)(AddressOf AnotarGrupo, oArg, services)
                        ' The closing stock carries into the article's next group as its opening
                        ' stock.
                        Stock = oArg.StockI
                        'Vaciar cantidades
                        CantBr = 0
                        CantIC = 0
                        Devolucion = 0
                        ' The new group number comes from AnotarGrupo, which incremented it.
                        GrupoN = oArg.IDGrupo
                        FechaI = dr("FechaNecesidad")
                        Dim oDataUlt As New General.DataUltFechaGrp(DiasAgrup, FechaI)
                        FechaF = ProcessServer.ExecuteTask(Of General.DataUltFechaGrp, Date)(AddressOf General.UltFechaGrp, oDataUlt, services)
                    End If
                End If

                ' Non-negative quantities add to gross and net; negative ones are returns, summed
                ' as positive into Devolucion and passed to AnotarGrupo as EnCurso. Example:
                ' Cantidad -5 adds 5.
                If dr("Cantidad") >= 0 Then
                    CantBr += dr("Cantidad")
                    CantIC += dr("CantidadNeta")
                Else
                    Devolucion += -dr("Cantidad")
                End If
                ' Every row is tagged with its current group before counting; the bulk copy writes
                ' the tag back to the need table.
                dr("IDGrupo") = GrupoN
                NumReg += 1
            Next
        End If

        'Almacenar datos del grupo
        Dim oArg2 As New DataAnotarGrupo(dtAgrup, CantIC, SS, Stock, ValCanSol, Lote, CantBr, Devolucion, GrupoN, strOldArt, FechaI, gIDUsuario, drR, cc)
        ' Flushes the last group; when NumReg is 0 no rows were read and dtAgrup gets nothing.
        If NumReg <> 0 Then ProcessServer.ExecuteTask(Of DataAnotarGrupo)(AddressOf AnotarGrupo, oArg2, services)

        'Bórramos las necesidades de compra antes de proceder a volcar los datos.
        AdminData.Execute("DELETE tbPlanifNecesidadesCompra WHERE " & AdminData.ComposeFilter(data.FilNec), ExecuteCommand.Execute, False)

        'Volcando datos en cached DataTable
        Utilidades.BulkCopy(dtNec, "tbPlanifNecesidadesCompra")
        'Tabla auxiliar de datos agrupados
        Utilidades.BulkCopy(dtAgrup, "tbPlanifNecesidadesCompraAgrup")

    End Sub

    ''' <summary>
    ''' Arguments for AnotarGrupo. StockI goes in as opening stock and comes back as closing stock;
    ''' IDGrupo comes back incremented; DrPCA is the working-store row used for the dates.
    ''' </summary>
    Public Class DataAnotarGrupo
        Public DtAgrup As DataTable
        Public QNeta As Double
        Public NivelStock As Double
        Public StockI As Double
        Public StockF As Double
        Public Lote As Double
        Public Q As Double
        Public EnCurso As Double
        Public IDGrupo As Integer
        Public Articulo As String
        Public Fecha As Date
        Public IDUsuario As Guid
        Public DrPCA As DataRow
        Public CacheCal As CacheCalendario

        Public Sub New(ByVal DtAgrup As DataTable, ByVal QNeta As Double, ByVal NivelStock As Double, ByVal StockI As Double, ByVal StockF As Double, ByVal Lote As Double, ByVal Q As Double, ByVal EnCurso As Double, ByVal IDGrupo As Integer, ByVal Articulo As String, ByVal Fecha As Date, ByVal IDUsuario As Guid, ByVal DrPCA As DataRow, ByVal CacheCal As CacheCalendario)
            Me.DtAgrup = DtAgrup
            Me.QNeta = QNeta
            Me.NivelStock = NivelStock
            Me.StockI = StockI
            Me.StockF = StockF
            Me.Lote = Lote
            Me.Q = Q
            Me.EnCurso = EnCurso
            Me.IDGrupo = IDGrupo
            Me.Articulo = Articulo
            Me.Fecha = Fecha
            Me.IDUsuario = IDUsuario
            Me.DrPCA = DrPCA
            Me.CacheCal = CacheCal
        End Sub
    End Class

    ''' <summary>
    ''' Computes a group's purchase. Need = net + target stock − opening stock; when positive,
    ''' EnCurso is subtracted, a result at or below 0 becomes 0, and a positive one under Lote is
    ''' raised to Lote. Closing stock = purchase + EnCurso + opening − net. Example: net 100, target
    ''' 20, opening 50 give need 70; EnCurso 10 leaves 60; Lote 80 buys 80; closing = 80 + 10 + 50 −
    ''' 100 = 40.
    ''' </summary>
    <Task()> Public Shared Sub AnotarGrupo(ByVal data As DataAnotarGrupo, ByVal services As ServiceProvider)
        Dim sngStockF As Double
        Dim sngNecesidades As Double = data.QNeta + data.NivelStock - data.StockI
        Dim dr As DataRow
        Dim intPlazo As Double
        Dim oDataCPF As General.DataCalcularPlazoFabrica

        ' When need is 0 or less, nothing is bought and Necesidad is recorded as 0; the closing
        ' stock is then EnCurso + opening − net.
        If sngNecesidades > 0# Then
            sngStockF = sngNecesidades - data.EnCurso
            If sngStockF <= 0 Then
                sngStockF = 0
            Else
                ' A positive amount under the lot is raised to the lot; larger amounts are kept as
                ' they are, not rounded to lot multiples, and Lote 0 changes nothing.
                If sngStockF < data.Lote Then sngStockF = data.Lote
            End If
        Else
            sngStockF = 0
            sngNecesidades = 0
        End If

        ' Stck. Final (OP) = Stock Final (cálculo anterior) + En Curso + Stock Inicial - Cant Neta
        data.StockF = (sngStockF + data.EnCurso) + data.StockI - data.QNeta

        ' Guardar datos del Grupo ################################################
        '
        dr = data.DtAgrup.NewRow
        dr("IDUsuario") = data.IDUsuario
        dr("IDGrupo") = data.IDGrupo
        dr("IDArticulo") = data.Articulo
        dr("FechaNecesidad") = data.Fecha
        dr("Bruto") = data.Q
        dr("Neto") = data.QNeta
        dr("Stock") = data.StockI
        dr("StockFinal") = data.StockF
        dr("Necesidad") = sngNecesidades
        dr("EnCurso") = data.EnCurso
        dr("Comprar") = sngStockF

        ' Dates are filled only when a working-store row exists. Production articles get
        ' FechaFabrica, the need date minus the time CalcularPlazoFabrica derives from need,
        ' factor, plazo and lot; every such row gets FechaCompra, the need date minus Plazo.
        If Not data.DrPCA Is Nothing Then
            If Nz(data.DrPCA("Produccion"), False) Then
                oDataCPF = New General.DataCalcularPlazoFabrica(sngNecesidades, data.DrPCA("Factor"), data.DrPCA("PlazoFabrica"), _
                    data.DrPCA("FactorFabrica"), data.DrPCA("Lote"))
                intPlazo = ProcessServer.ExecuteTask(Of General.DataCalcularPlazoFabrica, Double)(AddressOf General.CalcularPlazoFabrica, oDataCPF, services)
                dr("FechaFabrica") = data.CacheCal.RestarFechaCalendario(data.Fecha, intPlazo)
            End If
            dr("FechaCompra") = data.CacheCal.RestarFechaCalendario(data.Fecha, data.DrPCA("Plazo"))
        End If

        data.DtAgrup.Rows.Add(dr)


        ' The caller reads StockI back as the opening stock of its next group.
        data.StockI = data.StockF

        'cuando cambie el grupo
        data.IDGrupo += 1

        'Cambio de artículo
        data.Q = 0
        ' These resets act on this argument object only; the caller zeroes its own variables
        ' separately.
        data.QNeta = 0
        data.EnCurso = 0

    End Sub

#End Region

#Region "Actualizar al Plan Origen"

    ''' <summary>
    ''' Pushes edited need dates back to source documents. Manufacturing orders move their end date
    ''' through the business rule and copy the resulting dates to the plan row; sale order lines get
    ''' a new FechaEntrega and a recomputed plan date; other origins are only reset. The plan table
    ''' is then saved and the work committed, with a rollback and an error report on failure, and
    ''' planning is rerun with True.
    ''' </summary>
    <Task()> Public Shared Sub AjustesOrigenPlanificacion(ByVal dt As DataTable, ByVal services As ServiceProvider)

        Dim oParam As ParamPlanifComprasInfo = ProcessServer.ExecuteTask(Of Object, ParamPlanifComprasInfo)(AddressOf ParamPlanifCompras.ObtenerParametrosCompra, Nothing, services)
        Dim ofabr As New OrdenFabricacion
        Dim oPedC As New PedidoVentaLinea
        Try
            'Antes de comenzar retornaremos una lista ordenada con la información necesaria para actualizar los "Origenes"
            Dim Lista As List(Of DataRow) = (From item In dt Where item.RowState = DataRowState.Modified AndAlso Not item.IsNull("NuevaFechaNecesidad") AndAlso item("NuevaFechaNecesidad") <> item("FechaNecesidad") _
                                      Select item).ToList

            ' Only rows that are modified, have a NuevaFechaNecesidad and differ from
            ' FechaNecesidad are processed; all other rows keep their Tratado.
            For Each dr As DataRow In Lista

                Dim dtOrig As DataTable
                ' IDOrigen holds the origin code written by ActualizacionTablaPlanCompras, read
                ' here as enumTipoOrigenPlanif.
                Select Case CType(dr("IDOrigen"), enumTipoOrigenPlanif)
                    Case enumTipoOrigenPlanif.OrdenFabricacion
                        dtOrig = ofabr.SelOnPrimaryKey(dr("Identificador"))
                        If dtOrig.Rows.Count > 0 Then
                            ' Setting FechaFin through ApplyBusinessRule lets the order logic
                            ' recompute its other fields; the plan row then copies the resulting
                            ' FechaInicio and FechaFin so both sides match.
                            ofabr.ApplyBusinessRule("FechaFin", dr("NuevaFechaNecesidad"), dtOrig.Rows(0), Nothing)
                            dr("Fecha") = dtOrig.Rows(0)("FechaInicio")
                            dr("FechaFin") = dtOrig.Rows(0)("FechaFin")
                        End If
                        ' Update runs even when no order was found for the identifier.
                        ofabr.Update(dtOrig)
                    ' Purchase order and purchase program origins get no source update but still
                    ' have Tratado reset below.
                    Case enumTipoOrigenPlanif.PedidoCompra, enumTipoOrigenPlanif.ProgramacionCompras
                    Case enumTipoOrigenPlanif.PedidoVenta
                        dtOrig = oPedC.SelOnPrimaryKey(dr("Identificador"))
                        If dtOrig.Rows.Count > 0 Then
                            dtOrig.Rows(0)("FechaEntrega") = dr("NuevaFechaNecesidad")
                            ' Pec days are subtracted, mirroring the offset applied when sale
                            ' orders are loaded into the plan. Example: Pec 2 sets the plan date
                            ' two days before the new delivery date.
                            dr("Fecha") = DateAdd(DateInterval.Day, 0 - oParam.Pec, CDate(dr("NuevaFechaNecesidad")))
                        End If
                        UpdateTable(dtOrig)
                    Case enumTipoOrigenPlanif.ProgramaVenta

                    Case Else
                        ' No actualizamos
                End Select
                ' Tratado 0 puts the row back among the unprocessed ones that
                ' ActualizarPlanComprasTratados later sets to 1.
                dr("Tratado") = 0
            Next

            'Borramos la columna "NuevaFechaNecesidad"
            dt.Columns.Remove("NuevaFechaNecesidad")

            ' UpdateTable picks its target from TableName, which is set here from the class name
            ' because no instance exists in this shared method.
            dt.TableName = GetType(PlanificacionCompras).Name 'ya que estamos en un método static no podemos pasar el this
            UpdateTable(dt)


            ' The commit covers the source-document and plan updates together; an exception rolls
            ' them back, is reported, and Exit Sub skips the replanning below.
            AdminData.CommitTx(True)
        Catch ex As Exception
            AdminData.RollBackTx()
            Dim gerror As String = ex.Message
            ApplicationService.GenerateError(gerror)
            Exit Sub
        End Try


        'Activación proceso de planificación
        ProcessServer.ExecuteTask(Of Boolean)(AddressOf ProcesoPlanificacionCompras, True, services)

    End Sub

#End Region

#Region "Modificación Plan"

    ''' <summary>
    ''' Writes the accumulated plan list to the plan table by bulk copy; an empty list writes
    ''' nothing. The list is not cleared here, so callers clear it before reloading.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarCambioPlanificacion(ByVal data As Object, ByVal services As ServiceProvider)
        'Obtenemos la lista de Datos que ha alterado la planificación
        Dim oList As ProcessInfoPlanCompras = services.GetService(Of ProcessInfoPlanCompras)()
        ' Actualizamos la Tabla 
        If oList.List.Count > 0 Then
            Dim dt As DataTable = Utilidades.GenericListToDataTable(oList.List)
            ' The table name comes from the same constant the constructor passes to
            ' BusinessHelper.
            Dim Entidad As String = PlanificacionCompras.cnEntidad
            Utilidades.BulkCopy(dt, Entidad)
        End If

    End Sub


    ''' <summary>
    ''' Replans after purchase requests change. The shared list is cleared so only these requests'
    ''' lines are bulk-copied, each ID is loaded with its own call, the rows are written, and
    ''' planning reruns with True. An empty array does nothing.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarPlanificacionSolicitudCompra(ByVal data() As String, ByVal services As ServiceProvider)
        'Pasos a realizar
        'Actualización de la planificación: Actualizar  o insertar la nueva línea de plan
        'Lanzamos el proceso planificación compras
        If data.Length > 0 Then
            Dim ogIDUsuario As Guid = AdminData.GetSessionInfo.UserID
            'Recogemos la Lista de elementos creados durante el proceso MRP
            Dim oProcessInfo As ProcessInfoPlanCompras = services.GetService(Of ProcessInfoPlanCompras)()
            'Reiniciamos la lista para retornar las lineas encontradas durante el proceso
            oProcessInfo.List.Clear()
            ' Each request ID becomes IDParamStr, which the purchase request case quotes and
            ' filters on.
            For Each drIDSolicitud As String In data
                'Especificamos el tipo de inserción que vamos a realizar
                Dim oData As New DataActuaTablaPlanCompras(TipoInsertCompra.SolicitudCompra, ogIDUsuario, 0, drIDSolicitud)
                ProcessServer.ExecuteTask(Of DataActuaTablaPlanCompras)(AddressOf ActualizacionTablaPlanCompras, oData, services)
            Next
            'Actualizamos la información de cambio
            ProcessServer.ExecuteTask(Of Object)(AddressOf ActualizarCambioPlanificacion, Nothing, services)
            ' Actualizamos el proceso de planificación de compras 
            ProcessServer.ExecuteTask(Of Boolean)(AddressOf ProcesoPlanificacionCompras, True, services)
        End If
    End Sub

    ''' <summary>
    ''' Same sequence as for purchase requests, but each program ID loads both the ordinary and the
    ''' intermediate purchase program views.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarPlanificacionProgramaCompra(ByVal data() As String, ByVal services As ServiceProvider)
        'Pasos a realizar
        'Actualización de la planificación: Actualizar  o insertar la nueva línea de plan
        'Lanzamos el proceso planificación compras
        If data.Length > 0 Then
            Dim ogIDUsuario As Guid = AdminData.GetSessionInfo.UserID
            'Recogemos la Lista de elementos creados durante el proceso MRP
            Dim oProcessInfo As ProcessInfoPlanCompras = services.GetService(Of ProcessInfoPlanCompras)()
            'Reiniciamos la lista para retornar las lineas encontradas durante el proceso
            oProcessInfo.List.Clear()
            For Each drIDProgramaCompra As String In data
                'Especificamos el tipo de inserción que vamos a realizar
                Dim oData As New DataActuaTablaPlanCompras(TipoInsertCompra.ProgramaCompra, ogIDUsuario, 0, drIDProgramaCompra)
                ' Both calls share one ID, so a program's lines from both views end up in the list
                ' before the bulk copy.
                ProcessServer.ExecuteTask(Of DataActuaTablaPlanCompras)(AddressOf ActualizacionTablaPlanCompras, oData, services)
                Dim oDataIntermedios As New DataActuaTablaPlanCompras(TipoInsertCompra.ProgramaCompraIntermedios, ogIDUsuario, 0, drIDProgramaCompra)
                ProcessServer.ExecuteTask(Of DataActuaTablaPlanCompras)(AddressOf ActualizacionTablaPlanCompras, oDataIntermedios, services)
            Next
            'Actualizamos la información de cambio
            ProcessServer.ExecuteTask(Of Object)(AddressOf ActualizarCambioPlanificacion, Nothing, services)
            ' Actualizamos el proceso de planificación de compras 
            ProcessServer.ExecuteTask(Of Boolean)(AddressOf ProcesoPlanificacionCompras, True, services)

        End If
    End Sub

    ''' <summary>
    ''' Same sequence for purchase orders. NElement goes into IDParamStr, which the purchase order
    ''' cases do not read; IDElement goes into IDParamInt and filters by IDPedido, so an IDElement
    ''' of 0 loads every purchase order in the view.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarPlanificacionPedidoCompra(ByVal data() As CreateElement, ByVal services As ServiceProvider)
        'Pasos a realizar
        'Actualización de la planificación: Actualizar  o insertar la nueva línea de plan
        'Lanzamos el proceso planificación compras
        If data.Length > 0 Then
            Dim ogIDUsuario As Guid = AdminData.GetSessionInfo.UserID
            'Recogemos la Lista de elementos creados durante el proceso MRP
            Dim oProcessInfo As ProcessInfoPlanCompras = services.GetService(Of ProcessInfoPlanCompras)()
            'Reiniciamos la lista para retornar las lineas encontradas durante el proceso
            oProcessInfo.List.Clear()
            For Each oDatId As CreateElement In data
                'Especificamos el tipo de inserción que vamos a realizar
                Dim oData As New DataActuaTablaPlanCompras(TipoInsertCompra.OrdenCompra, ogIDUsuario, 0, oDatId.NElement, oDatId.IDElement)
                ProcessServer.ExecuteTask(Of DataActuaTablaPlanCompras)(AddressOf ActualizacionTablaPlanCompras, oData, services)
                Dim oDataInter As New DataActuaTablaPlanCompras(TipoInsertCompra.OrdenCompraIntermedios, ogIDUsuario, 0, oDatId.NElement, oDatId.IDElement)
                ' Intermediate purchase orders are loaded with the same ID, so both views
                ' contribute rows to the same bulk copy.
                ProcessServer.ExecuteTask(Of DataActuaTablaPlanCompras)(AddressOf ActualizacionTablaPlanCompras, oDataInter, services)
            Next
            'Actualizamos la información de cambio
            ProcessServer.ExecuteTask(Of Object)(AddressOf ActualizarCambioPlanificacion, Nothing, services)
            ' Actualizamos el proceso de planificación de compras 
            ProcessServer.ExecuteTask(Of Boolean)(AddressOf ProcesoPlanificacionCompras, True, services)

        End If
    End Sub

#End Region

End Class
