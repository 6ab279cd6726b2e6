' Builds and maintains each user's manufacturing plan in the tbPlanif tables. It rebuilds the plan
' by reading demand and supply lines from several database views into one in-memory list shared
' through `services`. It then explodes item structures into dated component needs, groups each
' item's needs into day windows with a quantity to manufacture, creates manufacturing orders from
' selected adjustments, and writes changed need dates back to the source orders.
' `ProcessInfoPlanFabricacion` is the shared state: the `ActualizacionTablaPlanFabricacion` calls
' append to its list, and `CrearOFs` clears and reuses it. `Option Compare Text` makes string `=`
' and `<>` case-insensitive, which affects how item codes are matched and grouped.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General


Partial Public Class PlanificacionFabricacion
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
#Region " Constructores "
    ''' <summary>
    ''' Entity name passed to the base helper; `CrearOFs` also uses it as the bulk-copy target table
    ''' for refreshed plan lines.
    ''' </summary>
    Private Const cnEntidad As String = "tbPlanifPlanFabricacion"
    ''' <summary>
    ''' Binds this helper to the plan table, so instance calls such as `Filter` in
    ''' `ObtenerPlanFabricacion` read tbPlanifPlanFabricacion.
    ''' </summary>
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
#End Region
#Region "Proceso Planificación"

    ''' <summary>
    ''' Full planning run: raise the thread priority from the parameters, rebuild the plan lines,
    ''' then run `ProcesoPlanificacionFabricacion` with False. `CrearOFs` and
    ''' `AjustesOrigenPlanificacion` pass True instead.
    ''' </summary>
    <Task()> Public Shared Sub LanzamientoPlanificacion(ByVal data As Object, ByVal services As ServiceProvider)
        ' The priority is set before the Try, so the Finally only covers the work that follows
        ' this line.
        System.Threading.Thread.CurrentThread.Priority = New Parametro().PrioridadEjecucionMRP
        Try

        ' Must run first: it clears the user's planning tables and refills the shared line list
        ' that the planning step reads.
        ProcessServer.ExecuteTask(Of Object)(AddressOf ReconstruirPlan, Nothing, services)

        ProcessServer.ExecuteTask(Of Boolean)(AddressOf ProcesoPlanificacionFabricacion, False, services)
        Dim aplicationSvc As New ApplicationService
        ' Written only when both steps finish without an exception, because it sits inside the Try
        ' and not in the Finally.
        aplicationSvc.UpdateHistoryMessage("Fin de proceso de Planificación de Producción")
        Finally
            ' Resets to Normal rather than to the value the thread had before the run, even when a
            ' step throws.
            System.Threading.Thread.CurrentThread.Priority = Threading.ThreadPriority.Normal
        End Try
    End Sub

    ''' <summary>
    ''' Reads the user's planning parameters and clears the user's tables. It then calls
    ''' `ActualizacionTablaPlanFabricacion` once for each source whose Incluir flag equals 1, and
    ''' each call appends its rows to the shared list.
    ''' </summary>
    <Task()> Public Shared Sub ReconstruirPlan(ByVal data As Object, ByVal services As ServiceProvider)
        Dim ParamPlanifFab As ParamPlanifFabricacionInfo
        Dim lngPec As Integer

        ' Parameters come back as a typed info object; the flags and Pec below are read from it.
        ParamPlanifFab = ProcessServer.ExecuteTask(Of Object, ParamPlanifFabricacionInfo)(AddressOf ParamPlanifFabricacion.ObtenerParametrosFabricacion, Nothing, services)

        ' Every source row is stamped with this session user's ID so that users' plans stay apart
        ' in the shared tables.
        Dim IDUsuario As Guid = AdminData.GetSessionInfo.UserID

        ' Clearing comes before any insert, so a rebuild replaces the user's previous plan instead
        ' of adding to it.
        ProcessServer.ExecuteTask(Of Object)(AddressOf BorradoTablasFabricacion, Nothing, services)

        ' Only a positive Pec is used; zero or a negative value leaves lngPec at 0, so sales dates
        ' are not shifted.
        If ParamPlanifFab.Pec > 0 Then
            lngPec = ParamPlanifFab.Pec
        End If

        Dim dataActuaPordenesVenta As DataActuaTablaPlanFabricacion
        Dim dataActuaPedidosVenta As DataActuaTablaPlanFabricacion
        Dim dataActuaPrevisiones As DataActuaTablaPlanFabricacion
        Dim dataActuaOrdenesFabricacion As DataActuaTablaPlanFabricacion
        Dim dataActuaOrdenesFabricacionIntermedio As DataActuaTablaPlanFabricacion
        Dim dataActuaNecesidadesObra As DataActuaTablaPlanFabricacion
        Dim dataActuaNecesidadesMantenimiento As DataActuaTablaPlanFabricacion
        Dim dataActuaNecesidadesPT As DataActuaTablaPlanFabricacion
        Dim dataActuaNecesidadesIntermedio As DataActuaTablaPlanFabricacion
        Dim dataActuaSolicitudesPT As DataActuaTablaPlanFabricacion
        Dim dataActuaSolicitudesIntermedio As DataActuaTablaPlanFabricacion

        ' Each flag is compared with 1; any other value, including 0, skips that source entirely.
        If ParamPlanifFab.IncluirProgramasVenta = 1 Then
            ' Only sales programs and sales orders receive lngPec. Every other source uses the
            ' constructor default of 0 and also sets a zero day shift in its own case.
            dataActuaPordenesVenta = New DataActuaTablaPlanFabricacion(TipoInsertFabricacion.PROGRAMAS_VENTA, IDUsuario, lngPec)
            ProcessServer.ExecuteTask(Of DataActuaTablaPlanFabricacion)(AddressOf ActualizacionTablaPlanFabricacion, dataActuaPordenesVenta, services)
        End If

        If ParamPlanifFab.IncluirPedidosVenta = 1 Then
            dataActuaPedidosVenta = New DataActuaTablaPlanFabricacion(TipoInsertFabricacion.PEDIDOS_VENTA, IDUsuario, lngPec)
            ProcessServer.ExecuteTask(Of DataActuaTablaPlanFabricacion)(AddressOf ActualizacionTablaPlanFabricacion, dataActuaPedidosVenta, services)
        End If

        If ParamPlanifFab.IncluirPrevisionesVenta = 1 Then
            dataActuaPrevisiones = New DataActuaTablaPlanFabricacion(TipoInsertFabricacion.PRODUCCION_PREVISTA, IDUsuario)
            ProcessServer.ExecuteTask(Of DataActuaTablaPlanFabricacion)(AddressOf ActualizacionTablaPlanFabricacion, dataActuaPrevisiones, services)
        End If

        If ParamPlanifFab.IncluirOfs = 1 Then
            dataActuaOrdenesFabricacion = New DataActuaTablaPlanFabricacion(TipoInsertFabricacion.ORDENES_FABRICACION, IDUsuario)
            ProcessServer.ExecuteTask(Of DataActuaTablaPlanFabricacion)(AddressOf ActualizacionTablaPlanFabricacion, dataActuaOrdenesFabricacion, services)
        End If

        If ParamPlanifFab.IncluirOfsIntermedios = 1 Then
            dataActuaOrdenesFabricacionIntermedio = New DataActuaTablaPlanFabricacion(TipoInsertFabricacion.ORDENES_FABRICACION_INTERMEDIO, IDUsuario)
            ProcessServer.ExecuteTask(Of DataActuaTablaPlanFabricacion)(AddressOf ActualizacionTablaPlanFabricacion, dataActuaOrdenesFabricacionIntermedio, services)
        End If

        If ParamPlanifFab.IncluirNecesidadesObra = 1 Then
            dataActuaNecesidadesObra = New DataActuaTablaPlanFabricacion(TipoInsertFabricacion.NECESIDADES_OBRA, IDUsuario)
            ProcessServer.ExecuteTask(Of DataActuaTablaPlanFabricacion)(AddressOf ActualizacionTablaPlanFabricacion, dataActuaNecesidadesObra, services)
        End If

        If ParamPlanifFab.IncluirNecesidadesMantenimiento = 1 Then
            dataActuaNecesidadesMantenimiento = New DataActuaTablaPlanFabricacion(TipoInsertFabricacion.NECESIDADES_MANTENIMIENTO, IDUsuario)
            ProcessServer.ExecuteTask(Of DataActuaTablaPlanFabricacion)(AddressOf ActualizacionTablaPlanFabricacion, dataActuaNecesidadesMantenimiento, services)
        End If

        If ParamPlanifFab.IncluirNecesidadesPT = 1 Then
            dataActuaNecesidadesPT = New DataActuaTablaPlanFabricacion(TipoInsertFabricacion.NECESIDADES_PUNTO_PEDIDO_PT, IDUsuario)
            ProcessServer.ExecuteTask(Of DataActuaTablaPlanFabricacion)(AddressOf ActualizacionTablaPlanFabricacion, dataActuaNecesidadesPT, services)
        End If

        If ParamPlanifFab.IncluirNecesidadesInt = 1 Then
            dataActuaNecesidadesIntermedio = New DataActuaTablaPlanFabricacion(TipoInsertFabricacion.NECESIDADES_PUNTO_PEDIDO_INTERMEDIOS, IDUsuario)
            ProcessServer.ExecuteTask(Of DataActuaTablaPlanFabricacion)(AddressOf ActualizacionTablaPlanFabricacion, dataActuaNecesidadesIntermedio, services)
        End If

        If ParamPlanifFab.IncluirSolicitudesTransferenciaPT = 1 Then
            dataActuaSolicitudesPT = New DataActuaTablaPlanFabricacion(TipoInsertFabricacion.SOLICITUD_TRANSFERENCIA_PT, IDUsuario)
            ProcessServer.ExecuteTask(Of DataActuaTablaPlanFabricacion)(AddressOf ActualizacionTablaPlanFabricacion, dataActuaSolicitudesPT, services)
        End If

        If ParamPlanifFab.IncluirSolicitudesTransferenciaIntermedios = 1 Then
            dataActuaSolicitudesIntermedio = New DataActuaTablaPlanFabricacion(TipoInsertFabricacion.SOLICITUD_TRANSFERENCIA_INTERMEDIO, IDUsuario)
            ProcessServer.ExecuteTask(Of DataActuaTablaPlanFabricacion)(AddressOf ActualizacionTablaPlanFabricacion, dataActuaSolicitudesIntermedio, services)
        End If
    End Sub
    ''' <summary>
    ''' Deletes only the current session user's rows from the temporary need-date table, using a
    ''' composed IDUsuario filter.
    ''' </summary>
    <Task()> Public Shared Sub BorrarTempFechasFabricacion(ByVal data As Object, ByVal services As ServiceProvider)
        Dim fil As New Filter
        fil.Add(New GuidFilterItem("IDUsuario", AdminData.GetSessionInfo.UserID))
        AdminData.Execute("DELETE FROM tbPlanifTempFechasFabricacion WHERE " & AdminData.ComposeFilter(fil), ExecuteCommand.NonQuery)
    End Sub

    ''' <summary>
    ''' Same user-scoped delete as above, but for the working-warehouse table.
    ''' </summary>
    <Task()> Public Shared Sub BorrarAlmacenTrabajoFabricacion(ByVal data As Object, ByVal services As ServiceProvider)
        Dim fil As New Filter
        fil.Add(New GuidFilterItem("IDUsuario", AdminData.GetSessionInfo.UserID))
        AdminData.Execute("DELETE FROM tbPlanifAlmacenTrabajoFabricacion WHERE " & AdminData.ComposeFilter(fil), ExecuteCommand.NonQuery)
    End Sub

    ''' <summary>
    ''' Runs the stored procedure with the user ID passed as a string; `ReconstruirPlan` calls it
    ''' before inserting any line.
    ''' </summary>
    <Task()> Public Shared Sub BorradoTablasFabricacion(ByVal data As Object, ByVal services As ServiceProvider)
        AdminData.ExecuteNonQuery("sp_PlanifBorradoTablasFabricacion", False, AdminData.GetSessionInfo.UserID.ToString)
    End Sub

    ''' <summary>
    ''' Accumulator for plan lines, retrieved from `services` by each
    ''' `ActualizacionTablaPlanFabricacion` call and by `CrearOFs`. The constructor creates the list
    ''' so the first Union has a non-null left side.
    ''' </summary>
    <Serializable()> _
    Public Class ProcessInfoPlanFabricacion
        Public List As List(Of tbPlanifPlanFabricacion)
        Public Sub New()
            List = New List(Of tbPlanifPlanFabricacion)
        End Sub
    End Class

    ''' <summary>
    ''' Arguments for one `ActualizacionTablaPlanFabricacion` call: which source to read, the user,
    ''' the day shift Pec and an optional order number filter.
    ''' </summary>
    <Serializable()> _
    Public Class DataActuaTablaPlanFabricacion
        Public IDTipo As TipoInsertFabricacion
        Public IDUsuario As Guid
        Public Pec As Integer
        ''' <summary>
        ''' Order number filter, read only by the two manufacturing-order cases; `CrearOFs` fills it
        ''' with the number of a newly created order.
        ''' </summary>
        Public IDParamStr As String
        Public Sub New()
        End Sub
        ''' <summary>
        ''' With the optional defaults, Pec is 0 (no date shift) and IDParamStr is "" (Length 0, so
        ''' no order filter).
        ''' </summary>
        Public Sub New(ByVal IDTipo As TipoInsertFabricacion, ByVal IDUsuario As Guid, Optional ByVal Pec As Integer = 0, Optional ByVal IDParamStr As String = "")
            Me.IDTipo = IDTipo
            Me.IDUsuario = IDUsuario
            Me.Pec = Pec
            Me.IDParamStr = IDParamStr
        End Sub
    End Class

    ''' <summary>
    ''' Maps one source view onto a common SELECT by filling column expressions into a template,
    ''' runs it through LINQ to SQL and merges the rows into the shared list. `IDTipo` picks the
    ''' view, the column mapping, the origin code and any WHERE clause.
    ''' </summary>
    <Task()> Public Shared Sub ActualizacionTablaPlanFabricacion(ByVal data As DataActuaTablaPlanFabricacion, ByVal services As ServiceProvider)

        Dim table As DataTablaPlan

        ' Placeholders {0} to {12} take the origin code, column expressions, day shift, user and
        ' view; {13} is only used by a WHERE clause that some cases append. Fecha is the chosen
        ' date column minus {5} days, so a Pec of 3 moves a delivery date three days earlier. Null
        ' quantities become 0 in Numeric(23,8), and NEWID gives every row a fresh IDLineaPlan.
        Dim sqlSelect As String = "SELECT " & _
                " NEWID() AS IDLineaPlan, {0} AS IDOrigen, CAST({1} AS nvarchar) AS Identificador, CAST({2} AS nvarchar) AS IDDocumento, {3} AS IDArticulo, " & _
                "CAST(COALESCE({4},0) AS Numeric(23,8)) AS Cantidad, " & _
                "DATEADD(DAY, -{5}, {6}) AS Fecha, CAST(COALESCE({7},0) AS Numeric(23,8)) AS CantidadOF, " & _
                "{8} AS FechaFin, {9} AS IDCliente, CAST({10} AS uniqueidentifier) AS IDUsuario, CAST({11} AS nvarchar) AS NDocumento FROM {12}"
        ' Stays empty unless a case builds the SQL itself; an empty value later triggers the
        ' generic build without a WHERE clause.
        Dim strSQL As String = String.Empty

        Select Case data.IDTipo
            ' Sales programs: the origin code is passed as a plain number, the program ID serves
            ' as both document ID and number, and the date is FechaEntrega shifted back by Pec.
            Case TipoInsertFabricacion.PROGRAMAS_VENTA
                table = New DataTablaPlan(6 _
                                          , data.IDUsuario _
                                          , "vPlanifProgramaVenta")

                table.Identificador = "IDLineaPrograma"
                table.IDDocumento = "IDPrograma"
                table.NDocumento = "IDPrograma"
                table.IDArticulo = "IDArticulo"
                table.IDCliente = "IDCliente"
                table.Cantidad = "Cantidad"
                table.DiferenciaFechas = data.Pec
                table.Fecha = "FechaEntrega"
                table.CantidadOF = 0
                table.FechaFin = "NULL"

                ' Parameters are read again here only to get the FechaHasta horizon.
                Dim ParamPlanifFab As ParamPlanifFabricacionInfo
                ParamPlanifFab = ProcessServer.ExecuteTask(Of Object, ParamPlanifFabricacionInfo)(AddressOf ParamPlanifFabricacion.ObtenerParametrosFabricacion, Nothing, services)
                ' With a FechaHasta set, only rows whose shifted date is on or before it are kept.
                ' With Pec 2, a delivery two days after FechaHasta shifts onto the limit and is
                ' kept. Without a FechaHasta, strSQL stays empty and the generic build returns
                ' every row.
                If Nz(ParamPlanifFab.FechaHasta, Date.MinValue) <> Date.MinValue Then
                    ' The limit goes into {13} as a quoted yyyyMMdd literal, a date format that
                    ' SQL Server reads the same way under any language setting.
                    sqlSelect = sqlSelect & " WHERE DATEADD(DAY, -{5}, {6}) <= {13}"

                    strSQL = String.Format(sqlSelect _
                                           , table.IDOrigen _
                                           , table.Identificador _
                                           , table.IDDocumento _
                                           , table.IDArticulo _
                                           , table.Cantidad _
                                           , table.DiferenciaFechas _
                                           , table.Fecha _
                                           , table.CantidadOF _
                                           , table.FechaFin _
                                           , table.IDCliente _
                                           , Quoted(table.IDUsuario.ToString) _
                                           , table.NDocumento _
                                           , table.ViewName _
                                           , Quoted(Format(ParamPlanifFab.FechaHasta, "yyyyMMdd")))
                End If

            ' Sales orders: same horizon rule as programs, but with the order number as NDocumento
            ' and the item code trimmed inside SQL.
            Case TipoInsertFabricacion.PEDIDOS_VENTA
                table = New DataTablaPlan(enumTipoOrigenPlanif.pvcPedido _
                                          , data.IDUsuario _
                                          , "vPlanifPedidoVenta")

                table.Identificador = "IDLineaPedido"
                table.IDDocumento = "IDPedido"
                table.NDocumento = "NPedido"
                ' This is an SQL expression, not a column name, so surrounding spaces are stripped
                ' in the query before the rows reach the list.
                table.IDArticulo = "LTRIM(RTRIM(IDArticulo))"
                table.IDCliente = "IDCliente"
                table.Cantidad = "Cantidad"
                table.DiferenciaFechas = data.Pec
                table.Fecha = "FechaEntrega"
                table.CantidadOF = 0
                table.FechaFin = "NULL"

                Dim ParamPlanifFab As ParamPlanifFabricacionInfo
                ParamPlanifFab = ProcessServer.ExecuteTask(Of Object, ParamPlanifFabricacionInfo)(AddressOf ParamPlanifFabricacion.ObtenerParametrosFabricacion, Nothing, services)
                If Nz(ParamPlanifFab.FechaHasta, Date.MinValue) <> Date.MinValue Then
                    sqlSelect = sqlSelect & " WHERE DATEADD(DAY, -{5}, {6}) <= {13}"

                    strSQL = String.Format(sqlSelect _
                                           , table.IDOrigen _
                                           , table.Identificador _
                                           , table.IDDocumento _
                                           , table.IDArticulo _
                                           , table.Cantidad _
                                           , table.DiferenciaFechas _
                                           , table.Fecha _
                                           , table.CantidadOF _
                                           , table.FechaFin _
                                           , table.IDCliente _
                                           , Quoted(table.IDUsuario.ToString) _
                                           , table.NDocumento _
                                           , table.ViewName _
                                           , Quoted(Format(ParamPlanifFab.FechaHasta, "yyyyMMdd")))
                End If

            ' Forecasts: quantity from QPrevista, no client, no shift (Fecha equals
            ' FechaPrevision), and only rows of the view whose IDUsuario column equals the
            ' caller's ID.
            Case TipoInsertFabricacion.PRODUCCION_PREVISTA
                table = New DataTablaPlan(5 _
                                          , data.IDUsuario _
                                          , "vPlanifPrevisionFabricacion")

                table.Identificador = "IDLineaPrevision"
                table.IDDocumento = "IDPrevision"
                table.NDocumento = "IDPrevision"
                table.IDArticulo = "IDArticulo"
                table.IDCliente = "NULL"
                table.Cantidad = "QPrevista"
                table.DiferenciaFechas = 0
                table.Fecha = "FechaPrevision"
                table.CantidadOF = 0
                table.FechaFin = "NULL"

                ' {13} receives the quoted user ID, the same value used for {10}.
                sqlSelect = sqlSelect & " WHERE IDUsuario = {13}"

                strSQL = String.Format(sqlSelect _
                                           , table.IDOrigen _
                                           , table.Identificador _
                                           , table.IDDocumento _
                                           , table.IDArticulo _
                                           , table.Cantidad _
                                           , table.DiferenciaFechas _
                                           , table.Fecha _
                                           , table.CantidadOF _
                                           , table.FechaFin _
                                           , table.IDCliente _
                                           , Quoted(table.IDUsuario.ToString) _
                                           , table.NDocumento _
                                           , table.ViewName _
                                           , Quoted(data.IDUsuario.ToString))

            ' Open manufacturing orders: the order ID is both line and document identifier,
            ' CantidadOF takes QFabricar, and FechaFin is a real column instead of NULL.
            Case TipoInsertFabricacion.ORDENES_FABRICACION
                table = New DataTablaPlan(enumTipoOrigenPlanif.OrdenFabricacion _
                                          , data.IDUsuario _
                                          , "vPlanifOrdenFabricacion")

                table.Identificador = "IDOrden"
                table.IDDocumento = "IDOrden"
                table.NDocumento = "NOrden"
                table.IDArticulo = "LTRIM(RTRIM(IDArticulo))"
                ' A quoted string literal, so every order row carries the same constant client
                ' text.
                table.IDCliente = "'Sin Cliente'"
                table.Cantidad = "Cantidad"
                table.DiferenciaFechas = 0
                table.Fecha = "FechaInicio"
                table.CantidadOF = "QFabricar"
                table.FechaFin = "FechaFin"

                ' When an order number is given, only that order is read. Single quotes in it are
                ' doubled to keep the SQL literal valid, so O'1 becomes 'O''1'.
                If Length(data.IDParamStr) > 0 Then
                    sqlSelect = sqlSelect & " WHERE NOrden = {13}"
                    strSQL = String.Format(sqlSelect _
                                           , table.IDOrigen _
                                           , table.Identificador _
                                           , table.IDDocumento _
                                           , table.IDArticulo _
                                           , table.Cantidad _
                                           , table.DiferenciaFechas _
                                           , table.Fecha _
                                           , table.CantidadOF _
                                           , table.FechaFin _
                                           , table.IDCliente _
                                           , Quoted(table.IDUsuario.ToString) _
                                           , table.NDocumento _
                                           , table.ViewName _
                                           , "'" & data.IDParamStr.Replace("'", "''") & "'")
                Else
                    ' No order number given: every row of the order view is read.
                    strSQL = String.Format(sqlSelect _
                                           , table.IDOrigen _
                                           , table.Identificador _
                                           , table.IDDocumento _
                                           , table.IDArticulo _
                                           , table.Cantidad _
                                           , table.DiferenciaFechas _
                                           , table.Fecha _
                                           , table.CantidadOF _
                                           , table.FechaFin _
                                           , table.IDCliente _
                                           , Quoted(table.IDUsuario.ToString) _
                                           , table.NDocumento _
                                           , table.ViewName)
                End If

            ' Intermediate-item orders: same mapping as the order case above, but read from the
            ' intermediate view.
            Case TipoInsertFabricacion.ORDENES_FABRICACION_INTERMEDIO
                table = New DataTablaPlan(enumTipoOrigenPlanif.OrdenFabricacion _
                                          , data.IDUsuario _
                                          , "vPlanifOrdenFabricacionIntermedio")

                table.Identificador = "IDOrden"
                table.IDDocumento = "IDOrden"
                table.NDocumento = "NOrden"
                table.IDArticulo = "LTRIM(RTRIM(IDArticulo))"
                table.IDCliente = "'Sin Cliente'"
                table.Cantidad = "Cantidad"
                table.DiferenciaFechas = 0
                table.Fecha = "FechaInicio"
                table.CantidadOF = "QFabricar"
                table.FechaFin = "FechaFin"

                If Length(data.IDParamStr) > 0 Then
                    ' The number is wrapped as a one-element IN list, so OF1 gives NOrden IN
                    ' ('OF1').
                    sqlSelect = sqlSelect & " WHERE NOrden IN {13}"
                    strSQL = String.Format(sqlSelect _
                                           , table.IDOrigen _
                                           , table.Identificador _
                                           , table.IDDocumento _
                                           , table.IDArticulo _
                                           , table.Cantidad _
                                           , table.DiferenciaFechas _
                                           , table.Fecha _
                                           , table.CantidadOF _
                                           , table.FechaFin _
                                           , table.IDCliente _
                                           , Quoted(table.IDUsuario.ToString) _
                                           , table.NDocumento _
                                           , table.ViewName _
                                           , "('" & data.IDParamStr & "')")
                Else
                    strSQL = String.Format(sqlSelect _
                                           , table.IDOrigen _
                                           , table.Identificador _
                                           , table.IDDocumento _
                                           , table.IDArticulo _
                                           , table.Cantidad _
                                           , table.DiferenciaFechas _
                                           , table.Fecha _
                                           , table.CantidadOF _
                                           , table.FechaFin _
                                           , table.IDCliente _
                                           , Quoted(table.IDUsuario.ToString) _
                                           , table.NDocumento _
                                           , table.ViewName)
                End If

            ' Project needs: the material column is the item, the project is the document, and
            ' there is no WHERE clause, so the generic build at the end produces the SQL.
            Case TipoInsertFabricacion.NECESIDADES_OBRA
                table = New DataTablaPlan(8 _
                                          , data.IDUsuario _
                                          , "vPlanifFabricaObra")
                table.Identificador = "IDLineaMaterial"
                table.IDDocumento = "IDObra"
                table.NDocumento = "NObra"
                table.IDArticulo = "IDMaterial"
                table.IDCliente = "NULL"
                table.Cantidad = "Cantidad"
                table.DiferenciaFechas = 0
                table.Fecha = "FechaEntrega"
                table.CantidadOF = 0
                table.FechaFin = "NULL"

            ' Maintenance needs: work-order columns fill the identifiers, and the SQL comes from
            ' the generic build.
            Case TipoInsertFabricacion.NECESIDADES_MANTENIMIENTO
                table = New DataTablaPlan(9 _
                                          , data.IDUsuario _
                                          , "vPlanifFabricaMantenimiento")
                table.Identificador = "IDMntoOTPrev"
                table.IDDocumento = "IDOT"
                table.NDocumento = "NROT"
                table.IDArticulo = "IDArticulo"
                table.IDCliente = "NULL"
                table.Cantidad = "Cantidad"
                table.DiferenciaFechas = 0
                table.Fecha = "FechaEntrega"
                table.CantidadOF = 0
                table.FechaFin = "NULL"

            ' Reorder-point needs for finished items: the identifier is the literal 0, so every
            ' row gets the identifier "0" and differs only by warehouse and item. The quantity is
            ' the reorder point, and the date is NULL, which DATEADD returns as NULL.
            Case TipoInsertFabricacion.NECESIDADES_PUNTO_PEDIDO_PT
                table = New DataTablaPlan(16 _
                                          , data.IDUsuario _
                                          , "vPlanifPuntoPedido")
                table.Identificador = "0"
                table.IDDocumento = "IDAlmacen"
                table.NDocumento = "IDAlmacen"
                table.IDArticulo = "IDArticulo"
                table.IDCliente = "NULL"
                table.Cantidad = "PuntoPedido"
                table.DiferenciaFechas = 0
                table.Fecha = "NULL"
                table.CantidadOF = 0
                table.FechaFin = "NULL"

            ' Same reorder-point mapping for intermediate items; it shares origin code 16 with the
            ' finished-item case and differs only by view.
            Case TipoInsertFabricacion.NECESIDADES_PUNTO_PEDIDO_INTERMEDIOS
                table = New DataTablaPlan(16 _
                                         , data.IDUsuario _
                                         , "vPlanifPuntoPedidoIntermedio")
                table.Identificador = "0"
                table.IDDocumento = "IDAlmacen"
                table.NDocumento = "IDAlmacen"
                table.IDArticulo = "IDArticulo"
                table.IDCliente = "NULL"
                table.Cantidad = "PuntoPedido"
                table.DiferenciaFechas = 0
                table.Fecha = "NULL"
                table.CantidadOF = 0
                table.FechaFin = "NULL"

            ' Transfer requests for finished items: dated by FechaPrevistaNecesidad with no shift;
            ' the SQL comes from the generic build.
            Case TipoInsertFabricacion.SOLICITUD_TRANSFERENCIA_PT
                table = New DataTablaPlan(18 _
                                          , data.IDUsuario _
                                          , "vPlanifSolicitudTransferenciaPT")
                table.Identificador = "IdSolicitudLinea"
                table.IDDocumento = "IdSolicitud"
                table.NDocumento = "NSolicitud"
                table.IDArticulo = "IDArticulo"
                table.IDCliente = "NULL"
                table.Cantidad = "Cantidad"
                table.DiferenciaFechas = 0
                table.Fecha = "FechaPrevistaNecesidad"
                table.CantidadOF = 0
                table.FechaFin = "NULL"

            ' Same mapping as the finished-item transfer requests, read from the intermediate
            ' view, with the same origin code 18.
            Case TipoInsertFabricacion.SOLICITUD_TRANSFERENCIA_INTERMEDIO
                table = New DataTablaPlan(18 _
                                          , data.IDUsuario _
                                          , "vPlanifSolicitudTransferenciaIntermedio")
                table.Identificador = "IdSolicitudLinea"
                table.IDDocumento = "IdSolicitud"
                table.NDocumento = "NSolicitud"
                table.IDArticulo = "IDArticulo"
                table.IDCliente = "NULL"
                table.Cantidad = "Cantidad"
                table.DiferenciaFechas = 0
                table.Fecha = "FechaPrevistaNecesidad"
                table.CantidadOF = 0
                table.FechaFin = "NULL"

            ' An unknown type leaves table unassigned and strSQL empty, so the call adds nothing.
            Case Else
                strSQL = String.Empty
        End Select

        ' Generic build for every case that set up a table but no SQL. This includes the sales
        ' cases when no FechaHasta is set.
        If Length(strSQL) = 0 AndAlso Not table Is Nothing Then
            strSQL = String.Format(sqlSelect _
                                           , table.IDOrigen _
                                           , table.Identificador _
                                           , table.IDDocumento _
                                           , table.IDArticulo _
                                           , table.Cantidad _
                                           , table.DiferenciaFechas _
                                           , table.Fecha _
                                           , table.CantidadOF _
                                           , table.FechaFin _
                                           , table.IDCliente _
                                           , Quoted(table.IDUsuario.ToString) _
                                           , table.NDocumento _
                                           , table.ViewName)
        End If

        ' Only runs when some case produced SQL.
        If Length(strSQL) > 0 Then
            ' Each call opens its own data context on the application's connection string.
            Dim db As New MRPProduccionDataContext(AdminData.GetConnectionString())
            ' Taken from `services`, so every call sharing the same provider appends to the same
            ' list.
            Dim ProcessInfo As ProcessInfoPlanFabricacion = services.GetService(Of ProcessInfoPlanFabricacion)()

            ' `ExecuteQuery` maps result columns to tbPlanifPlanFabricacion members by name, so
            ' the template's aliases must keep matching those member names.
            Dim listPP As List(Of tbPlanifPlanFabricacion) = (From c In db.ExecuteQuery(Of tbPlanifPlanFabricacion)(strSQL) Select c).ToList
            ' Union keeps existing lines first and drops any new row whose IDLineaPlan equals one
            ' already present. Since every row gets NEWID, collisions do not arise from this query
            ' alone.
            Dim listPPU As IEnumerable(Of tbPlanifPlanFabricacion) = CType(ProcessInfo.List, List(Of tbPlanifPlanFabricacion)).Union(listPP, New PlanFabricacionComparer)
            If Not listPPU Is Nothing Then
                ' The list is replaced with a new instance, so any reference to the old list taken
                ' before this call does not see the new rows.
                ProcessInfo.List = listPPU.ToList
            End If
        End If

    End Sub

    ''' <summary>
    ''' Marks the current user's plan lines that are not yet treated (Tratado NULL or 0) as treated
    ''' with 1.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarPlanFabricacionTratados(ByVal data As Object, ByVal services As ServiceProvider)
        Dim fil As New Filter
        fil.Add(New StringFilterItem("IDUsuario", AdminData.GetSessionInfo.UserID.ToString))
        ' Or-joined sub-filter added into the outer And filter, giving IDUsuario = user AND
        ' (Tratado IS NULL OR Tratado = 0).
        Dim Fil1 As New Filter(FilterUnionOperator.Or)
        Fil1.Add(New IsNullFilterItem("Tratado"))
        Fil1.Add(New NumberFilterItem("Tratado", 0))
        fil.Add(Fil1)

        AdminData.Execute("UPDATE tbPlanifPlanFabricacion SET Tratado = 1 WHERE " & AdminData.ComposeFilter(fil), ExecuteCommand.NonQuery)
    End Sub

#End Region
#Region " Calcular necesidades "

    ''' <summary>
    ''' Explodes the structure of `data.IDArticulo` and adds any missing components to the
    ''' working-warehouse list. It then walks the exploded rows in ID order, accumulating gross unit
    ''' quantity and lead time from each row's parent. One dated row per component is appended to
    ''' `data.TempFechas`.
    ''' </summary>
    <Task()> Public Shared Sub CalcularNecesidades(ByVal data As DataCalcNecesidades, ByVal services As ServiceProvider)

        Dim IDUSuario As Guid = AdminData.GetSessionInfo.UserID

        Dim ExplosionInfo As ExplosionArticuloInfo

        ' The explosion cache comes from `services`, so repeated calls within one run reuse it.
        ExplosionInfo = services.GetService(Of ExplosionArticuloInfo)()

        Dim oDataExpl As New General.DataObtenerEstExp(data.IDArticulo, True)
        'Cargamos la estructura 
        Dim LstExpl As List(Of DataPlanifEstructuraExplosion) = ExplosionInfo.GetListExplosionArticulo(oDataExpl)
        ' An item with no structure rows adds nothing to TempFechas.
        If Not LstExpl Is Nothing AndAlso LstExpl.Count > 0 Then

            Dim idsArt As New List(Of String)

            Dim NiveleEstructura As Dictionary(Of Integer, General.NivelEstructura)
            Dim NiveleEstructuraOrigen As General.NivelEstructura
            ' Each row finds its parent through this dictionary, keyed by explosion ID. Key 0 is
            ' the root, with unit quantity 1 and the finished item's lead time, so rows with
            ' IDPadre 0 start from there.
            NiveleEstructura = New Dictionary(Of Integer, General.NivelEstructura)
            NiveleEstructuraOrigen = New General.NivelEstructura
            NiveleEstructuraOrigen.CantBrutaUnitaria = 1
            NiveleEstructuraOrigen.Plazo = data.PlazoFabricacion
            NiveleEstructura.Add(0, NiveleEstructuraOrigen)

            ' Items already present in the working warehouse; only components missing from it are
            ' added in bulk below.
            idsArt.AddRange((From c As tbPlanifAlmacenTrabajoFabricacion In data.AlmacenTrabajo Select c.IDArticulo).Distinct)

            Dim CantBrutaUnitaria As Double
            Dim nivel As Integer
            Dim ID As Integer
            Dim IDPadre As Integer
            Dim nivelOrigen As General.NivelEstructura
            Dim dataAlmacenTrabajo As AlmacenTrabajoFabricacion.DataAltaAlmacenTrabajo

            Dim rowExpl As DataPlanifEstructuraExplosion

            ' Distinct component codes not yet in the working warehouse, compared with `Contains`
            ' on the code list.
            Dim adsRows As List(Of String) = (From c As DataPlanifEstructuraExplosion In LstExpl Where Not idsArt.Contains(c.IdComponente) Select c.IdComponente).Distinct.ToList()

            ' All missing components are added in one call with an IN filter, before the per-row
            ' `AltaAlmacenTrabajo` calls in the loop.
            If adsRows.Any Then

                Dim whereCond3 As New Filter
                whereCond3.Add(New InListFilterItem("IDArticulo", adsRows.ToArray(), FilterType.String))
                dataAlmacenTrabajo = New AlmacenTrabajoFabricacion.DataAltaAlmacenTrabajo(data.AlmacenTrabajo, whereCond3)

                ProcessServer.ExecuteTask(Of AlmacenTrabajoFabricacion.DataAltaAlmacenTrabajo)(AddressOf AlmacenTrabajoFabricacion.AltaAlmacenTrabajoNew, dataAlmacenTrabajo, services)
            End If

            ' Sorting by ID reaches a parent before its children only when parents have lower IDs.
            ' A row whose parent is not yet in the dictionary fails TryGetValue below and is
            ' skipped.
            For Each rowExpl In (From c As DataPlanifEstructuraExplosion In LstExpl Order By c.ID).ToList
                'Cantidad bruta unitaria de los componentes en la estructura
                CantBrutaUnitaria = rowExpl.Cantidad * (1 + rowExpl.Merma / 100)

                ' CantBrutaUnitaria includes scrap: Cantidad 2 with Merma 5 gives 2 × 1.05 = 2.1
                ' per unit of the parent.
                nivel = rowExpl.Nivel
                ID = rowExpl.ID
                IDPadre = rowExpl.IDPadre

                ' TryGetValue already fills nivelOrigen; the next line reads the same entry again.
                If NiveleEstructura.TryGetValue(IDPadre, nivelOrigen) Then

                    nivelOrigen = NiveleEstructura(IDPadre)
                    ' The level is offset by `data.Nivel`, so an explosion started below the top
                    ' keeps levels relative to the whole plan.
                    dataAlmacenTrabajo = New AlmacenTrabajoFabricacion.DataAltaAlmacenTrabajo(data.AlmacenTrabajo, rowExpl.IdComponente, nivel + data.Nivel, data.Rechazo)
                    ' Returns the component's planning info: whether it is manufactured or
                    ' phantom, plus its factors, lot and lead time.
                    Dim ArticuloInfo As ArticuloPlanificacionInfo = ProcessServer.ExecuteTask(Of AlmacenTrabajoFabricacion.DataAltaAlmacenTrabajo, ArticuloPlanificacionInfo)(AddressOf AlmacenTrabajoFabricacion.AltaAlmacenTrabajo, dataAlmacenTrabajo, services)

                    Dim nivelEstructuraNew As New General.NivelEstructura
                    ' Quantities multiply down the tree: 2.1 under a parent of 3 gives 6.3 per
                    ' finished unit, and for `data.Cantidad` 10 cantidadN is 63.
                    nivelEstructuraNew.CantBrutaUnitaria = CantBrutaUnitaria * nivelOrigen.CantBrutaUnitaria
                    Dim cantidadN As Double = nivelEstructuraNew.CantBrutaUnitaria * data.Cantidad

                    'Calcula el plazo de fabricación de la orden de fabricación
                    If ArticuloInfo.Fabrica Then
                        ' A Factor of 0 means a fixed lead time: the component's own time is added
                        ' to the parent's.
                        If ArticuloInfo.Factor = 0 Then
                            nivelEstructuraNew.Plazo = ArticuloInfo.PlazoFabricacion + nivelOrigen.Plazo
                        Else
                            ' With FactorFabrica 0, time scales with the lot: the full time
                            ' applies when there is no lot or the quantity fills it.
                            If ArticuloInfo.FactorFabrica = 0 Then
                                If ArticuloInfo.Lote <= cantidadN OrElse ArticuloInfo.Lote = 0 Then
                                    nivelEstructuraNew.Plazo = ArticuloInfo.PlazoFabricacion + nivelOrigen.Plazo
                                Else
                                    ' A quantity smaller than the lot gets a proportional share:
                                    ' PlazoFabricacion 10, Lote 100 and cantidadN 40 give 4 days
                                    ' plus the parent's time.
                                    nivelEstructuraNew.Plazo = ArticuloInfo.PlazoFabricacion / ArticuloInfo.Lote * cantidadN + nivelOrigen.Plazo
                                End If
                            Else
                                ' A fixed time plus a per-unit time: PlazoFabricacion 2,
                                ' FactorFabrica 0.1 and cantidadN 40 give 2 + 4 = 6 plus the
                                ' parent's time.
                                nivelEstructuraNew.Plazo = ArticuloInfo.PlazoFabricacion + ArticuloInfo.FactorFabrica * cantidadN + nivelOrigen.Plazo
                            End If
                        End If
                    Else
                        If ArticuloInfo.Fantasma Then
                            ' A phantom item adds no time of its own and passes on its parent's
                            ' time, so its children add up from the parent's time.
                            nivelEstructuraNew.Plazo = nivelOrigen.Plazo
                        Else
                            ' Other components that are not manufactured add their own
                            ' PlazoFabricacion to the parent's time.
                            nivelEstructuraNew.Plazo = ArticuloInfo.PlazoFabricacion + nivelOrigen.Plazo
                        End If
                    End If

                    ' The need date counts the accumulated lead time back from `data.FechaInicio`
                    ' on the cached calendar.
                    Dim fechaNecesidad As Date = data.CacheCal.RestarFechaCalendario(data.FechaInicio, nivelEstructuraNew.Plazo)

                    Dim dataTemp As New tbPlanifTempFechasFabricacion
                    ' Each temp row gets its ID from a shared counter task, so IDs stay distinct
                    ' across calls in the run.
                    dataTemp.ID = ProcessServer.ExecuteTask(Of Object, Integer)(AddressOf General.IncrementarContadorRegistros, Nothing, services)

                    dataTemp.IDUsuario = IDUSuario 'ID usuario
                    dataTemp.IDArticulo = ArticuloInfo.IDArticulo 'ID articulo componente
                    dataTemp.IDArticuloAnterior = rowExpl.IDArticuloAnterior 'ID articulo del nivel anterior
                    dataTemp.FechaNecesidad = fechaNecesidad 'Fecha de necesidad
                    dataTemp.CantidadUnitaria = CantBrutaUnitaria
                    dataTemp.Cantidad = cantidadN
                    dataTemp.CantidadNeta = cantidadN
                    ' Level-1 rows link to the caller's origin; deeper rows link to the parent's
                    ' temp row ID, which chains every component back to its line.
                    If nivel = 1 Then
                        dataTemp.IDOrigen = data.IDOrigen
                    Else
                        dataTemp.IDOrigen = nivelOrigen.ID 'Identificador de la tabla temporal anterior
                    End If
                    dataTemp.IDLineaPlan = data.LineaPlan
                    dataTemp.AporteStock = 0
                    ' The ID is stored so this node's children can use it as their IDOrigen.
                    nivelEstructuraNew.ID = dataTemp.ID 'Posición en la tabla temporal

                    data.TempFechas.Add(dataTemp)
                    ' `Dictionary.Add` throws ArgumentException if an explosion ID appears twice.
                    NiveleEstructura.Add(ID, nivelEstructuraNew)
                End If
            Next
        End If
    End Sub
#End Region
#Region "Obtener Datos Planificación Fábrica"

    ''' <summary>
    ''' Arguments for `ObtenerDatosPlanFabricacion`: the grid type and an optional extra filter.
    ''' </summary>
    <Serializable()> _
    Public Class DataObtenerDatosPlanFab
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
    ''' Returns every plan line of the current user, ordered by IDLineaPlan.
    ''' </summary>
    <Task()> Public Shared Function ObtenerPlanFabricacion(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Return New PlanificacionFabricacion().Filter(New GuidFilterItem("IDUsuario", AdminData.GetSessionInfo.UserID), "IDLineaPlan")
    End Function

    ''' <summary>
    ''' Picks a view by grid type and always restricts it to the current user. Only the GridAgrup
    ''' type gets a sort order, and any type not listed leaves Entidad empty.
    ''' </summary>
    <Task()> Public Shared Function ObtenerDatosPlanFabricacion(ByVal data As DataObtenerDatosPlanFab, ByVal services As ServiceProvider) As DataTable
        Dim Entidad As String = String.Empty
        Dim SortExpression As String = String.Empty

        Select Case data.Tipo
            Case EnumGridAgrup.GridAgrup
                Entidad = "vFrmMntoPlanifFabricacion"
                SortExpression = "IDArticulo, IDNecesidad"
            Case EnumGridAgrup.GridAgrupCrearOF, EnumGridAgrup.GridAgrupOF
                Entidad = "vFrmMntoPlanifFabAgrup"
        End Select

        ' A missing filter is created, and then the user filter is added to the caller's own
        ' Filter object, which changes it.
        If data.FilGrid Is Nothing Then data.FilGrid = New Filter
        data.FilGrid.Add(New GuidFilterItem("IDUsuario", AdminData.GetSessionInfo.UserID))

        Return New DataEngine().Filter(Entidad, data.FilGrid, , SortExpression)

    End Function

    ''' <summary>
    ''' Returns the item detail table by passing the code with True to `General.GetArticuloDetalle`.
    ''' </summary>
    <Task()> Public Shared Function GetPlanifFabArticuloDetalle(ByVal IDArticulo As String, ByVal services As ServiceProvider) As DataTable
        Dim oFicha As New General.DataGetArticuloDetalle(IDArticulo, True)
        Return ProcessServer.ExecuteTask(Of General.DataGetArticuloDetalle, DataTable)(AddressOf General.GetArticuloDetalle, oFicha, services)
    End Function

#End Region
#Region "Agrupar Necesidades Fabricación"

    ''' <summary>
    ''' Arguments for `AgruparNecesidadesFabricacion`: Dias is the window width in days (0 means one
    ''' group per item), and FilNec optionally narrows the needs read.
    ''' </summary>
    <Serializable()> _
    Public Class DataAgrupNecesidadesFab
        Public Dias As Integer
        Public FilNec As Filter
        Public Sub New()
        End Sub
        Public Sub New(ByVal Dias As Integer, ByVal FilNec As Filter)
            Me.Dias = Dias
            Me.FilNec = FilNec
        End Sub
    End Class

    ''' <summary>
    ''' Running totals of one group, sent to `AnotarGrupo` and read back. `AnotarGrupo` changes
    ''' StockI, IDGrupo and the quantities in place, and the caller reads them after each call.
    ''' </summary>
    Public Class DataAnotarGrupo
        Public IDArticulo As String
        Public DtAgrup As DataTable
        Public QNeta As Double
        Public NivelStock As Double
        Public StockI As Double
        Public StockF As Double
        Public Lote As Double
        Public Q As Double
        Public EnCurso As Double
        Public IDGrupo As Integer
        Public Fecha As Date
        Public PorcenRechazo As Double
        Public CacheCal As CacheCalendario
        Public IDUsuario As Guid
        Public Sub New(ByVal IDArticulo As String, ByVal DtAgrup As DataTable, ByVal QNeta As Double, ByVal NivelStock As Double, _
                       ByVal StockI As Double, ByVal StockF As Double, ByVal Lote As Double, ByVal Q As Double, ByVal EnCurso As Double, _
                       ByVal IDGrupo As Integer, ByVal Fecha As Date, ByVal PorcenRechazo As Double, ByVal CacheCal As CacheCalendario, ByVal IDUsuario As Guid)
            Me.IDArticulo = IDArticulo
            Me.DtAgrup = DtAgrup
            Me.QNeta = QNeta
            Me.NivelStock = NivelStock
            Me.StockI = StockI
            Me.StockF = StockF
            Me.Lote = Lote
            Me.Q = Q
            Me.EnCurso = EnCurso
            Me.IDGrupo = IDGrupo
            Me.Fecha = Fecha
            Me.PorcenRechazo = PorcenRechazo
            Me.CacheCal = CacheCal
            Me.IDUsuario = IDUsuario
        End Sub
    End Class

    ''' <summary>
    ''' Closes a group: it works out the quantity to make, writes one grouped row and resets the
    ''' totals for the next group. Example: QNeta 50, NivelStock 10 and StockI 20 give Fabricar 40;
    ''' EnCurso 15 leaves 25; a 20% rejection gives 25 × 100 / 80 = 31.25; Lote 40 raises it to 40;
    ''' StockF = 40 + 15 + 20 − 50 = 25.
    ''' </summary>
    <Task()> Public Shared Sub AnotarGrupo(ByVal data As DataAnotarGrupo, ByVal services As ServiceProvider)
        Dim QFabricar As Double
        Dim Fabricar As Double = data.QNeta + data.NivelStock - data.StockI

        If Fabricar > 0 Then
            QFabricar = Fabricar - data.EnCurso
            ' Scaling is skipped at 0% and at 100%; at 100% the divisor would be zero.
            If data.PorcenRechazo <> 0 AndAlso 100 - data.PorcenRechazo <> 0 Then
                QFabricar = QFabricar * 100 / (100 - data.PorcenRechazo)
            End If
            ' Nothing is made when work in progress already covers the need; otherwise the lot
            ' acts as a minimum quantity.
            If QFabricar <= 0 Then
                QFabricar = 0
            Else
                If QFabricar < data.Lote Then QFabricar = data.Lote
            End If
        Else
            ' Stock already covers net need plus safety stock, so both quantities are recorded as
            ' 0.
            QFabricar = 0
            Fabricar = 0
        End If

        ' Final stock is computed in every case and becomes the starting stock of the item's next
        ' group.
        data.StockF = QFabricar + data.EnCurso + data.StockI - data.QNeta

        Dim drAgrup As DataRow = data.DtAgrup.NewRow
        drAgrup("IDUsuario") = data.IDUsuario
        drAgrup("IDGrupo") = data.IDGrupo
        drAgrup("IDArticulo") = data.IDArticulo
        drAgrup("FechaNecesidad") = data.Fecha

        ' Item data comes from the entity cache in `services`; Nz turns missing lead time,
        ' capacity and lot flag into 0 or False.
        Dim Articulos As EntityInfoCache(Of ArticuloInfo) = services.GetService(Of EntityInfoCache(Of ArticuloInfo))()
        Dim ArtInfo As ArticuloInfo = Articulos.GetEntity(data.IDArticulo)

        Dim datosCalc As New Articulo.DatosArtCalculo
        datosCalc.plazo = Nz(ArtInfo.PlazoFabricacion, 0)
        datosCalc.LoteMRP = Nz(ArtInfo.AplicarLoteMRP, False)
        datosCalc.Lote = data.Lote
        datosCalc.Capacidad = Nz(ArtInfo.CapacidadDiaria, 0)
        datosCalc.QFabricar = QFabricar

        ' Lead time comes from `Articulo.CalcularPlazoFabrica` for the final quantity; the
        ' manufacturing date is the need date minus that time on the calendar.
        drAgrup("Plazo") = ProcessServer.ExecuteTask(Of Articulo.DatosArtCalculo, Double)(AddressOf Articulo.CalcularPlazoFabrica, datosCalc, services)
        drAgrup("FechaFabricacion") = data.CacheCal.RestarFechaCalendario(data.Fecha, CDbl(drAgrup("Plazo")))
        drAgrup("Bruto") = data.Q
        drAgrup("Neto") = data.QNeta
        drAgrup("Stock") = data.StockI
        drAgrup("StockFinal") = data.StockF
        drAgrup("Necesidad") = QFabricar
        drAgrup("EnCurso") = data.EnCurso
        drAgrup("Fabricar") = Fabricar
        data.DtAgrup.Rows.Add(drAgrup)

        ' Carry-over for the next group: the starting stock becomes this group's final stock, the
        ' group number goes up by 1, and the totals restart at 0.
        data.StockI = data.StockF
        data.IDGrupo += 1
        data.Q = 0
        data.QNeta = 0
        data.EnCurso = 0
    End Sub

    ''' <summary>
    ''' Saves Dias as the user's grouping setting and reads the needs sorted by item, date and need.
    ''' It walks them per item in windows of Dias days, calling `AnotarGrupo` for each window. It
    ''' then rewrites the needs with their group numbers and bulk-inserts the grouped rows.
    ''' </summary>
    <Task()> Public Shared Sub AgruparNecesidadesFabricacion(ByVal data As DataAgrupNecesidadesFab, ByVal services As ServiceProvider)

        Dim IDUsuario As Guid = AdminData.GetSessionInfo.UserID

        Dim dtNecesidadesAgrup As DataTable
        Dim TablaAlmaTrabajo As DataTable
        Dim pdrAnotar As DataAnotarGrupo
        Dim ParamPlanifFab As New ParamPlanifFabricacion

        ' The parameters row is found by the user ID as primary key, and the chosen Dias is saved
        ' to it.
        Dim dtPlanifParam As DataTable = ParamPlanifFab.SelOnPrimaryKey(AdminData.GetSessionInfo.UserID)
        If Not dtPlanifParam Is Nothing AndAlso dtPlanifParam.Rows.Count > 0 Then
            dtPlanifParam.Rows(0)("DiasAgrupacion") = data.Dias
            ParamPlanifFab.Update(dtPlanifParam)
        Else
            ApplicationService.GenerateError("No se han especificado Parámetros de Fabricación para el usuario.")
        End If

        Dim strIDArticulo As String = String.Empty
        Dim IDGrupo As Integer = 1

        ' The three flags decide whether safety stock, lot size and rejection percentage are read
        ' per item; when a flag is off, the value stays 0.
        Dim ConsiderarSegStock As Boolean = Nz(dtPlanifParam.Rows(0)("StockSeguridad"), False)
        Dim ConsiderarLote As Boolean = Nz(dtPlanifParam.Rows(0)("ConsiderarLote"), False)
        Dim ConsiderarRechazo As Boolean = Nz(dtPlanifParam.Rows(0)("PorcentajeRechazo"), False)

        ' One calendar cache is shared by every `AnotarGrupo` call in this run.
        Dim dtCal As New CacheCalendario

        ' The user filter is added to the caller's filter and is reused by the final DELETE, so
        ' delete and reinsert cover the same rows.
        If data.FilNec Is Nothing Then data.FilNec = New Filter
        data.FilNec.Add(New GuidFilterItem("IDUsuario", IDUsuario))

        ' Leemos todos los Datos
        Dim dtNecesidades As DataTable = New NecesidadesFabricacion().Filter(data.FilNec, "IDArticulo, FechaNecesidad, IDNecesidad")

        ' Borramos los datos
        ProcessServer.ExecuteTask(Of Object)(AddressOf NecesidadesFabricacionAgrup.BorrarFabricacionAgrup, Nothing, services)

        ' Leemos los agrupados
        dtNecesidadesAgrup = ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf NecesidadesFabricacionAgrup.ObtenerNecFabAgrup, Nothing, services)
        ' Working-warehouse rows of the user supply each item's starting stock, safety stock, lot
        ' and rejection percentage.
        TablaAlmaTrabajo = New AlmacenTrabajoFabricacion().Filter(New GuidFilterItem("IDUsuario", IDUsuario))

        Dim dblCantidad As Double
        Dim dblCantidadNeta As Double
        Dim dblEnCurso As Double
        Dim StockI As Double
        Dim dblStockSeg As Double
        Dim dblLote As Double
        Dim dblPorcRechazo As Double
        Dim dblStockT As Double
        Dim datFechaNecesidad As Date
        Dim datFechaMaxGrupo As Date
        Dim intContador As Integer
        Dim drStockSeg As DataRow
        Dim FechaMinNecesidad As Date

        ' With no needs nothing is grouped, but the final delete and bulk copies still run.
        If Not dtNecesidades Is Nothing AndAlso dtNecesidades.Rows.Count > 0 Then

            ' Earliest date of a positive need per item; it opens the item's first window, so
            ' leading rows without a need do not set the start.
            Dim oDRFechaNecesidadMin As List(Of General.ArticuloNecesidad) = (From nd As DataRow In dtNecesidades _
                      Where nd("Necesidad") > 0 _
                      Group nd By idArticulo = nd.Field(Of String)("IDArticulo") Into g = Group _
                      Select New General.ArticuloNecesidad With _
                       {.idArticulo = g.First.Field(Of String)("IDArticulo"), .fechaNecesidad = g.Min(Function(x As DataRow) x.Field(Of Date)("FechaNecesidad"))}).ToList

            ' The loop depends on the item sort: a change of item code is taken as the end of that
            ' item's rows.
            For Each dnNecesidad As DataRow In dtNecesidades.Rows

                ' `& String.Empty` turns a DBNull code into "", so the comparison does not fail on
                ' a missing value.
                If strIDArticulo <> dnNecesidad("IDArticulo") & String.Empty Then
                    If intContador > 0 Then
                        pdrAnotar = New DataAnotarGrupo(strIDArticulo, dtNecesidadesAgrup, dblCantidadNeta, dblStockSeg, StockI, dblStockT, dblLote, dblCantidad, dblEnCurso, IDGrupo, datFechaNecesidad, dblPorcRechazo, dtCal, IDUsuario)
                        ProcessServer.ExecuteTask(Of DataAnotarGrupo)(AddressOf AnotarGrupo, pdrAnotar, services)

                        ' The carried stock is overwritten a few lines down by the new item's own
                        ' stock, so stock carries over only within one item.
                        StockI = pdrAnotar.StockI
                        dblCantidad = 0 : dblCantidadNeta = 0 : dblEnCurso = 0
                        IDGrupo = pdrAnotar.IDGrupo
                    End If
                    strIDArticulo = dnNecesidad("IDArticulo")

                    ' When the item has no positive need, FirstOrDefault returns Date's default
                    ' value, and the row's own date is used instead.
                    FechaMinNecesidad = (From c As General.ArticuloNecesidad In oDRFechaNecesidadMin _
                                  Where c.idArticulo = strIDArticulo _
                                  Select c.fechaNecesidad).FirstOrDefault
                    If Nz(FechaMinNecesidad, Date.MinValue) <> Date.MinValue Then
                        datFechaNecesidad = FechaMinNecesidad
                    Else
                        datFechaNecesidad = Nz(dnNecesidad("FechaNecesidad"), Date.MinValue)
                    End If

                    Dim dataDtCalculoUltFechaGrp As New General.DataUltFechaGrp(data.Dias, datFechaNecesidad)
                    ' `General.UltFechaGrp` works out the last date of the window that starts at
                    ' the need date and spans Dias days.
                    datFechaMaxGrupo = ProcessServer.ExecuteTask(Of General.DataUltFechaGrp, Date)(AddressOf General.UltFechaGrp, dataDtCalculoUltFechaGrp, services)

                    ' First throws InvalidOperationException when the item has no
                    ' working-warehouse row for this user.
                    drStockSeg = (From c As DataRow In TablaAlmaTrabajo _
                                  Where CType(c("IDUsuario"), Guid) = IDUsuario _
                                  AndAlso c("IDArticulo") = strIDArticulo).First
                    dblStockSeg = 0
                    dblLote = 0
                    dblPorcRechazo = 0
                    If ConsiderarSegStock Then dblStockSeg = IIf(ConsiderarSegStock, Nz(drStockSeg("StockSeguridad"), 0), 0)
                    If ConsiderarLote Then dblLote = Nz(drStockSeg("Lote"), 0)
                    If ConsiderarRechazo Then dblPorcRechazo = IIf(ConsiderarRechazo, Nz(drStockSeg("PorcentajeRechazo"), 0), 0)
                    ' Starting stock of a new item comes from its working-warehouse row.
                    StockI = drStockSeg("Stock")

                Else
                    ' Only with Dias above 0: a need dated after the window end closes the group,
                    ' and a new window starts at that need's date. With Dias 0, each item forms a
                    ' single group.
                    If data.Dias > 0 AndAlso dnNecesidad("FechaNecesidad") > datFechaMaxGrupo Then
                        pdrAnotar = New DataAnotarGrupo(strIDArticulo, dtNecesidadesAgrup, dblCantidadNeta, dblStockSeg, StockI, dblStockT, dblLote, dblCantidad, dblEnCurso, IDGrupo, datFechaNecesidad, dblPorcRechazo, dtCal, IDUsuario)
                        ProcessServer.ExecuteTask(Of DataAnotarGrupo)(AddressOf AnotarGrupo, pdrAnotar, services)

                        StockI = pdrAnotar.StockI
                        dblCantidad = 0 : dblCantidadNeta = 0 : dblEnCurso = 0
                        IDGrupo = pdrAnotar.IDGrupo
                        datFechaNecesidad = dnNecesidad("FechaNecesidad")
                        Dim dataDtCalculoUltFechaGrp As New General.DataUltFechaGrp(data.Dias, datFechaNecesidad)
                        datFechaMaxGrupo = ProcessServer.ExecuteTask(Of General.DataUltFechaGrp, Date)(AddressOf General.UltFechaGrp, dataDtCalculoUltFechaGrp, services)

                    End If
                End If

                ' A negative quantity counts as work in progress, so −30 adds 30 to EnCurso; other
                ' rows add to the gross and net totals.
                If dnNecesidad("Cantidad") >= 0 Then
                    dblCantidad = dblCantidad + dnNecesidad("Cantidad")
                    dblCantidadNeta = dblCantidadNeta + dnNecesidad("CantidadNeta")
                Else
                    dblEnCurso = dblEnCurso + (-dnNecesidad("Cantidad"))
                End If
                ' The group number is written onto the need row so the bulk copy below stores
                ' which group it belongs to.
                dnNecesidad("IDGrupo") = IDGrupo

                intContador += 1
            Next
        End If

        ' The last item's open group is closed after the loop.
        If intContador > 0 Then
            pdrAnotar = New DataAnotarGrupo(strIDArticulo, dtNecesidadesAgrup, dblCantidadNeta, dblStockSeg, StockI, dblStockT, dblLote, dblCantidad, dblEnCurso, IDGrupo, datFechaNecesidad, dblPorcRechazo, dtCal, IDUsuario)
            ProcessServer.ExecuteTask(Of DataAnotarGrupo)(AddressOf AnotarGrupo, pdrAnotar, services)
        End If

        ' The user's filtered needs are deleted and replaced with the same rows now carrying
        ' IDGrupo; the grouped rows were cleared earlier by `BorrarFabricacionAgrup`.
        AdminData.Execute(String.Format("DELETE tbPlanifNecesidadesFabricacion WHERE {0}", AdminData.ComposeFilter(data.FilNec)), ExecuteCommand.NonQuery)
        Utilidades.BulkCopy(dtNecesidades, "tbPlanifNecesidadesFabricacion")
        Utilidades.BulkCopy(dtNecesidadesAgrup, "tbPlanifNecesidadesFabricacionAgrup")
    End Sub

#End Region
#Region "Crear Ordenes de Fabricación"

    ''' <summary>
    ''' Arguments for `CrearOFs`: the selected adjustment IDs, whether they come from the grouped
    ''' grid, and whether to refresh the plan afterwards.
    ''' </summary>
    <Serializable()> _
    Public Class DataCrearOFS
        Public IDS() As Integer
        Public Agrupado As Boolean
        Public ActualizarPlan As Boolean
        Public Sub New()
        End Sub
        Public Sub New(ByVal IDS() As Integer, ByVal Agrupado As Boolean, ByVal ActualizarPlan As Boolean)
            Me.IDS = IDS
            Me.Agrupado = Agrupado
            Me.ActualizarPlan = ActualizarPlan
        End Sub
    End Class

    ''' <summary>
    ''' Reads the selected adjustments from a grouped or ungrouped view and builds one order row per
    ''' adjustment plus its origin rows, linked by Enlace. It runs the order-creation process and
    ''' can re-read each created order into the plan and run planning again.
    ''' </summary>
    <Task()> Public Shared Function CrearOFs(ByVal data As DataCrearOFS, ByVal services As ServiceProvider) As LogProcess
        Dim IDUsuario As Guid = AdminData.GetSessionInfo.UserID
        ' In VB the bound is the upper index, so this gives one Object slot per ID, as the IN
        ' filter needs.
        Dim ids(data.IDS.Length - 1) As Object
        data.IDS.CopyTo(ids, 0)
        Dim filNecesidadesFabAgrup As New Filter
        filNecesidadesFabAgrup.Add(New InListFilterItem("IDAjuste", ids))

        Dim datosResumen As DataTable
        If data.Agrupado Then
            datosResumen = New DataEngine().Filter("negPlanifFabCrearOfsAgrup", filNecesidadesFabAgrup)
        Else
            datosResumen = New DataEngine().Filter("negPlanifFabCrearOfs", filNecesidadesFabAgrup)
        End If

        Dim dtFab As New DataTable
        dtFab.Columns.Add("IDAjuste", GetType(Integer))
        dtFab.Columns.Add("IdArticulo", GetType(String))
        dtFab.Columns.Add("IdAlmacen", GetType(String))
        dtFab.Columns.Add("QAFabricar", GetType(Double))
        dtFab.Columns.Add("FechaInicio", GetType(Date))
        dtFab.Columns.Add("FechaFin", GetType(Date))
        dtFab.Columns.Add("Prioridad", GetType(Integer))
        dtFab.Columns.Add("PlazoFabricacion", GetType(Integer))
        dtFab.Columns.Add("Plazo", GetType(Integer))
        dtFab.Columns.Add("Enlace", GetType(Integer))
        dtFab.Columns.Add("Origen", GetType(String))
        dtFab.Columns.Add("Nivel", GetType(Integer))
        dtFab.Columns.Add("IDOrden", GetType(String))
        dtFab.Columns.Add("IDArticuloPadre", GetType(String))

        Dim dtFabOrig As New DataTable
        dtFabOrig.Columns.Add("Origen", GetType(Integer))
        dtFabOrig.Columns.Add("IDLineaOrigen", GetType(Integer))
        dtFabOrig.Columns.Add("IDOrigen", GetType(String))
        dtFabOrig.Columns.Add("NOrigen", GetType(String))
        dtFabOrig.Columns.Add("Enlace", GetType(Integer))
        dtFabOrig.Columns.Add("QAFabricar", GetType(Double))

        Dim NecesidadesFabricacionAgrup As New NecesidadesFabricacion
        Dim filtro As Filter
        Dim drNFA As DataRow
        Dim Enlace As Integer
        If datosResumen.Rows.Count > 0 Then
            ' Enlace numbers the order rows from 1; each order's origin rows carry the same number
            ' so the process can match them.
            Enlace = 1
            Dim drIns As DataRow
            For Each dr As DataRow In datosResumen.Rows
                drIns = dtFab.NewRow
                drIns("Enlace") = Enlace
                drIns("IDAjuste") = dr("IDAjuste")
                drIns("IDArticulo") = dr("IDArticulo")
                drIns("IDAlmacen") = dr("IDAlmacen")
                drIns("QAFabricar") = dr("QAFabricar")
                drIns("FechaInicio") = dr("FechaInicio")
                drIns("FechaFin") = dr("FechaFin")
                ' Every new order gets the same priority value.
                drIns("Prioridad") = enumpvcPrioridad.Y
                drIns("PlazoFabricacion") = dr("PlazoFabrica")
                drIns("Plazo") = dr("Plazo")
                drIns("Origen") = dr("Origen")
                drIns("Nivel") = dr("NivelMaximo")
                ' Only ungrouped rows carry their order identifier and parent item.
                If Not data.Agrupado Then
                    drIns("IDOrden") = dr("Identificador")
                    drIns("IDArticuloPadre") = dr("IDArticuloAnterior")
                End If
                dtFab.Rows.Add(drIns)

                ' Grouped rows expand into every need of group IDNecesidad with a nonzero need;
                ' each origin row keeps that need and the code from `CalcularOrigen`.
                If data.Agrupado Then
                    filtro = New Filter
                    filtro.Add(New GuidFilterItem("IDUsuario", IDUsuario))
                    filtro.Add(New NumberFilterItem("IDGrupo", dr("IDNecesidad")))
                    filtro.Add(New NumberFilterItem("Necesidad", FilterOperator.NotEqual, 0))
                    'Cargar necesidades agrupado
                    Dim dtNecAgrup As DataTable = NecesidadesFabricacionAgrup.Filter(filtro)

                    For Each drNecAgrup As DataRow In dtNecAgrup.Rows
                        drNFA = dtFabOrig.NewRow
                        drNFA("Origen") = ProcessServer.ExecuteTask(Of Integer, Integer)(AddressOf MRPAjustesValores.CalcularOrigen, drNecAgrup("Origen"), services)
                        drNFA("IDLineaOrigen") = drNecAgrup("Identificador")
                        drNFA("IDOrigen") = drNecAgrup("IDDocumento")
                        drNFA("NOrigen") = drNecAgrup("NDocumento")
                        drNFA("Enlace") = Enlace
                        drNFA("QAFabricar") = drNecAgrup("Necesidad")
                        dtFabOrig.Rows.Add(drNFA)
                    Next
                Else
                    ' Ungrouped rows get exactly one origin row, with the adjustment's own
                    ' quantity and identifiers.
                    drNFA = dtFabOrig.NewRow
                    drNFA("Origen") = dr("Origen")
                    drNFA("IDLineaOrigen") = dr("Identificador")
                    drNFA("IDOrigen") = dr("IDDocumento")
                    drNFA("NOrigen") = dr("NDocumento")
                    drNFA("QAFabricar") = dr("QAFabricar")
                    drNFA("Enlace") = Enlace
                    dtFabOrig.Rows.Add(drNFA)
                End If
                Enlace += 1
            Next
        End If
        Dim data2 As New Produccion.DataPrcCrearOF
        data2.DtNuevaOF = dtFab
        data2.DtNuevaOFOrigen = dtFabOrig
        ' False keeps one order per row instead of merging rows by item and warehouse.
        data2.AgruparPorArticuloAlmacen = False

        ' The log's CreatedElements is read below to refresh the plan with each new order.
        Dim nLog As LogProcess = New DataEngine().RunProcess(GetType(Produccion.PrcCrearOF), data2)

        If Not nLog Is Nothing Then
            If data.ActualizarPlan Then
                '--------------------------------------------------------------------
                'Actualizar plan de fabricación con las nuevas ordenes de fabricación
                '--------------------------------------------------------------------
                For Each ceritem As CreateElement In nLog.CreatedElements
                    ' The shared list is cleared first so that only this order's lines are
                    ' bulk-copied; both order views are then read by the new order number.
                    Dim ProcessInfo As ProcessInfoPlanFabricacion = services.GetService(Of ProcessInfoPlanFabricacion)()
                    ProcessInfo.List.Clear()
                    Dim dblProgramasDataAct As New DataActuaTablaPlanFabricacion(TipoInsertFabricacion.ORDENES_FABRICACION, IDUsuario, 0, ceritem.NElement)
                    ProcessServer.ExecuteTask(Of DataActuaTablaPlanFabricacion)(AddressOf ActualizacionTablaPlanFabricacion, dblProgramasDataAct, services)

                    Dim dblProgramasDataActIntermedio As New DataActuaTablaPlanFabricacion(TipoInsertFabricacion.ORDENES_FABRICACION_INTERMEDIO, IDUsuario, 0, ceritem.NElement)
                    ProcessServer.ExecuteTask(Of DataActuaTablaPlanFabricacion)(AddressOf ActualizacionTablaPlanFabricacion, dblProgramasDataActIntermedio, services)

                    ' An order found in neither view adds no plan rows.
                    If ProcessInfo.List.Count > 0 Then
                        Dim dtPlanFab As DataTable = Utilidades.GenericListToDataTable(Of tbPlanifPlanFabricacion)(ProcessInfo.List)
                        Utilidades.BulkCopy(dtPlanFab, cnEntidad)
                    End If

                    ' Planning runs again once for each created order, with True.
                    ProcessServer.ExecuteTask(Of Boolean)(AddressOf PlanificacionFabricacion.ProcesoPlanificacionFabricacion, True, services)
                Next
            End If
        End If
        Return nLog
    End Function

#End Region
#Region "Ajustes Origen Planificación"

    ''' <summary>
    ''' Inside one transaction, pushes each changed need date to its source order and saves the plan
    ''' rows. Planning runs again only after a commit; on error the transaction is rolled back and
    ''' the error is raised instead.
    ''' </summary>
    <Task()> Public Shared Sub AjustesOrigenPlanificacion(ByVal dt As DataTable, ByVal services As ServiceProvider)

        Dim ParamPlanifFab As ParamPlanifFabricacionInfo = ProcessServer.ExecuteTask(Of Object, ParamPlanifFabricacionInfo)(AddressOf ParamPlanifFabricacion.ObtenerParametrosFabricacion, Nothing, services)

        Dim clsOF_FAB_PT As New Produccion.OrdenFabricacion
        Dim dtOrdenesFab As DataTable

        Dim clsPEDIDO_VENTA_PT As New PedidoVentaLinea
        Dim dtPedidos As DataTable

        Try
            'Inicio transacción
            AdminData.BeginTx()

            'Ajustes con fecha de necesidad modificada
            Dim dtAjustes As List(Of DataRow) = (From c As DataRow In dt _
                                                    Where _
                                                        ((c.RowState = DataRowState.Modified) AndAlso Not c.IsNull("NuevaFechaNecesidad")) _
                                                    AndAlso _
                                                    c("NuevaFechaNecesidad") <> c("FechaNecesidad") _
                                                    Select c).ToList
            ' Only modified rows with a new date different from the old one reach this loop.
            For Each rowDR As DataRow In dtAjustes
                Select Case CInt(rowDR("IDOrigen"))
                    Case enumTipoOrigenPlanif.OrdenFabricacion
                        'Actualización de fechas de la orden de fabricación
                        dtOrdenesFab = clsOF_FAB_PT.SelOnPrimaryKey(rowDR!Identificador)
                        If dtOrdenesFab.Rows.Count > 0 Then
                            ' FechaFin is set through the order's business rule, and the plan row
                            ' then copies both dates back from the order row.
                            clsOF_FAB_PT.ApplyBusinessRule("FechaFin", rowDR!NuevaFechaNecesidad, dtOrdenesFab.Rows(0))
                            rowDR("Fecha") = dtOrdenesFab.Rows(0)("FechaInicio")
                            rowDR("FechaFin") = dtOrdenesFab.Rows(0)("FechaFin")
                        End If
                        clsOF_FAB_PT.Update(dtOrdenesFab)

                    Case enumTipoOrigenPlanif.pvcPedido
                        'Actualizar fechas del pedido
                        dtPedidos = clsPEDIDO_VENTA_PT.SelOnPrimaryKey(rowDR!Identificador)
                        If dtPedidos.Rows.Count > 0 Then
                            dtPedidos.Rows(0)("FechaEntrega") = rowDR!NuevaFechaNecesidad
                            ' For sales orders, the new date becomes the delivery date, and the
                            ' plan date is that date minus Pec, so Pec 3 gives three days earlier.
                            rowDR("Fecha") = DateAdd(DateInterval.Day, -ParamPlanifFab.Pec, CDate(rowDR!NuevaFechaNecesidad)) 'Restar fecha previo entrega cliente
                        End If
                        BusinessHelper.UpdateTable(dtPedidos)
                End Select

                'Señala el ajuste como no visto
                rowDR("Tratado") = 0
            Next

            ' The helper column is dropped and the table renamed to this class's name before
            ' `UpdateTable` saves it.
            dt.Columns.Remove("NuevaFechaNecesidad")
            dt.TableName = GetType(PlanificacionFabricacion).Name
            BusinessHelper.UpdateTable(dt)
            ' Commit comes only after both the source documents and the plan rows are saved.
            AdminData.CommitTx(True)

        Catch ex As Exception
            '----------------------------------------------------
            AdminData.RollBackTx()
            '----------------------------------------------------
            ApplicationService.GenerateError(ex.Message)
            ' Leaves before the replanning below, so a failed adjustment never triggers a planning
            ' run.
            Exit Sub
        End Try

        ' Runs after the commit, so planning reads the saved dates.
        ProcessServer.ExecuteTask(Of Boolean)(AddressOf PlanificacionFabricacion.ProcesoPlanificacionFabricacion, True, services)
    End Sub

#End Region

    ''' <summary>
    ''' Input and output of `CalcularNecesidades`: the working-warehouse list is read and extended,
    ''' TempFechas receives one row per component, and LineaPlan, IDOrigen and Nivel are copied onto
    ''' those rows.
    ''' </summary>
    Public Class DataCalcNecesidades
        Public AlmacenTrabajo As List(Of tbPlanifAlmacenTrabajoFabricacion)
        Public TempFechas As List(Of tbPlanifTempFechasFabricacion)
        Public IDArticulo As String
        Public LineaPlan As Guid
        Public FechaInicio As DateTime
        Public PlazoFabricacion As Double
        Public Cantidad As Double
        Public IDOrigen As Integer
        Public Nivel As Integer
        Public CacheCal As CacheCalendario
        ''' <summary>
        ''' Passed as the last argument to the `AltaAlmacenTrabajo` calls for each component.
        ''' </summary>
        Public Rechazo As Boolean
        Public Sub New(ByVal AlmFabrica As List(Of tbPlanifAlmacenTrabajoFabricacion) _
                       , ByVal TempFechas As List(Of tbPlanifTempFechasFabricacion) _
                       , ByVal IDArticulo As String _
                       , ByVal LineaPlan As Guid _
                       , ByVal FechaInicio As DateTime _
                       , ByVal PlazoFabricacion As Double _
                       , ByVal cantidad As Double _
                       , ByVal IDOrigen As Integer _
                       , ByVal Nivel As Integer _
                       , ByVal CacheCal As CacheCalendario _
                       , ByVal rechazo As Boolean)
            Me.AlmacenTrabajo = AlmFabrica
            Me.TempFechas = TempFechas
            Me.IDArticulo = IDArticulo
            Me.LineaPlan = LineaPlan
            Me.FechaInicio = FechaInicio
            Me.PlazoFabricacion = PlazoFabricacion
            Me.Cantidad = cantidad
            Me.IDOrigen = IDOrigen
            Me.Nivel = Nivel
            Me.CacheCal = CacheCal
            Me.Rechazo = rechazo
        End Sub
    End Class

    ''' <summary>
    ''' Groups the temp-date, working-warehouse and plan lists with a calendar and a plan-refresh
    ''' flag into one argument object.
    ''' </summary>
    Public Class DataAjustePorNiveles
        Public TempFechas As List(Of tbPlanifTempFechasFabricacion)
        Public AlmacenTrabajo As List(Of tbPlanifAlmacenTrabajoFabricacion)
        Public PlanFabricacion As List(Of tbPlanifPlanFabricacion)
        Public CacheCal As CacheCalendario
        Public ActualizarPlan As Boolean
        Public Sub New(ByVal lstTempFechas As List(Of tbPlanifTempFechasFabricacion), _
                       ByVal lstAlmacenTrabajo As List(Of tbPlanifAlmacenTrabajoFabricacion), ByVal lstPlanFabricacion As List(Of tbPlanifPlanFabricacion), _
                       ByVal CacheCal As CacheCalendario, ByVal ActualizarPlan As Boolean)
            With Me
                .TempFechas = lstTempFechas
                .AlmacenTrabajo = lstAlmacenTrabajo
                .PlanFabricacion = lstPlanFabricacion
                .CacheCal = CacheCal
                .ActualizarPlan = ActualizarPlan
            End With
        End Sub
    End Class

    ''' <summary>
    ''' Equality for plan lines by IDLineaPlan alone; the Union in
    ''' `ActualizacionTablaPlanFabricacion` uses it to drop repeated lines.
    ''' </summary>
    Public Class PlanFabricacionComparer
        Implements IEqualityComparer(Of tbPlanifPlanFabricacion)

        Public Function Equals1(ByVal x As tbPlanifPlanFabricacion, ByVal y As tbPlanifPlanFabricacion) As Boolean Implements System.Collections.Generic.IEqualityComparer(Of tbPlanifPlanFabricacion).Equals

            ' The same reference, including two Nothing values, is equal; only one Nothing is
            ' unequal.
            If x Is y Then
                Return True
            ElseIf x Is Nothing OrElse y Is Nothing Then
                Return False
            Else
                Return x.IDLineaPlan = y.IDLineaPlan
            End If
        End Function

        Public Function GetHashCode1(ByVal obj As tbPlanifPlanFabricacion) As Integer Implements System.Collections.Generic.IEqualityComparer(Of tbPlanifPlanFabricacion).GetHashCode
            If obj Is Nothing Then
                Return 0
            Else
                ' Guid.Empty hashes to 0 and other IDs hash by value, so equal IDs always share a
                ' hash as Equals1 requires.
                Return If(obj.IDLineaPlan.Equals(Guid.Empty), 0, obj.IDLineaPlan.GetHashCode)
            End If
        End Function

    End Class

End Class
