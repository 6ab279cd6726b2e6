Option Compare Text

Partial Public Class PlanificacionCompras

#Region "Proceso de planificación"

    ''' <summary>
    ''' Works out the user's purchase needs from the plan. A full launch (ActualizarPlan False)
    ''' first saves the rows that ReconstruirPlan gathered as the user's plan; the refreshes after
    ''' adjusting dates or taking in requests, programs and orders (True) find the plan already
    ''' saved. The needs, the work store and the need records of the last run are replaced: every
    ''' item of the plan and of the structures below it gets its level, then the items are
    ''' netted level by level against their stock and supplies in progress, and each net need of
    ''' a manufactured item is exploded into its components' needs. The needs of purchased items,
    ''' if any, are written and grouped by the user's grouping days, and the plan rows are marked as
    ''' treated.
    ''' </summary>
    <Task()> Public Shared Sub ProcesoPlanificacionCompras(ByVal ActualizarPlan As Boolean, ByVal services As ServiceProvider)
        Dim IDUsuario As Guid = AdminData.GetSessionInfo.UserID
        Dim oParam As ParamPlanifComprasInfo = ProcessServer.ExecuteTask(Of Object, ParamPlanifComprasInfo)(AddressOf ParamPlanifCompras.ObtenerParametrosCompra, Nothing, services)

        Dim oInfoList As ProcessInfoPlanCompras = services.GetService(Of ProcessInfoPlanCompras)()
        If Not ActualizarPlan AndAlso oInfoList.List.Count > 0 Then
            Utilidades.BulkCopy(Utilidades.GenericListToDataTable(Of tbPlanifPlanCompras)(oInfoList.List), cnEntidad)
            oInfoList.List.Clear()
        End If

        'Resultados de la planificación anterior
        ProcessServer.ExecuteTask(Of Object)(AddressOf BorrarTempFechasCompras, Nothing, services)
        ProcessServer.ExecuteTask(Of Object)(AddressOf BorrarAlmacenTrabajoCompras, Nothing, services)
        ProcessServer.ExecuteTask(Of Object)(AddressOf NecesidadesCompraAgrup.BorrarComprasAgrup, Nothing, services)
        Dim oFil As New Filter
        oFil.Add(New GuidFilterItem("IDUsuario", IDUsuario))
        AdminData.Execute("DELETE FROM tbPlanifNecesidadesCompra WHERE " & AdminData.ComposeFilter(oFil), ExecuteCommand.Execute, False)

        Dim lstPlan As List(Of tbPlanifPlanCompras) = Utilidades.DataTableToGenericList(Of tbPlanifPlanCompras)(New PlanificacionCompras().Filter(New GuidFilterItem("IDUsuario", IDUsuario), "IDLineaPlan"))
        Dim lstAlmacen As New List(Of tbPlanifAlmacenTrabajoCompras)
        Dim lstTemp As New List(Of tbPlanifTempFechasCompras)
        Dim cc As New CacheCalendario
        services.RegisterService(New General.DataContadorRegistros(0))

        If lstPlan.Count > 0 Then
            'Almacén de trabajo: los artículos del plan y sus niveles en las estructuras
            Dim oFilArt As New Filter
            oFilArt.Add(New InListFilterItem("IDArticulo", (From c In lstPlan Select CObj(c.IDArticulo)).Distinct.ToArray, FilterType.String))
            ProcessServer.ExecuteTask(Of AlmacenTrabajoCompras.DataAltaAlmacenTrabajo)(AddressOf AlmacenTrabajoCompras.AltaAlmacenTrabajoNew, New AlmacenTrabajoCompras.DataAltaAlmacenTrabajo(lstAlmacen, oFilArt), services)
            Dim oDataNiveles As New DataAjustePorNiveles(lstTemp, lstAlmacen, lstPlan, cc, ActualizarPlan)
            ProcessServer.ExecuteTask(Of DataAjustePorNiveles)(AddressOf CalcularNivelesCompras, oDataNiveles, services)

            'Necesidades de primer nivel: una por línea del plan
            For Each linea As tbPlanifPlanCompras In lstPlan
                Dim TempFecha As New tbPlanifTempFechasCompras
                TempFecha.ID = ProcessServer.ExecuteTask(Of Object, Integer)(AddressOf General.IncrementarContadorRegistros, Nothing, services)
                TempFecha.IDUsuario = IDUsuario
                TempFecha.IDArticulo = linea.IDArticulo
                TempFecha.IDArticuloAnterior = linea.IDArticulo
                TempFecha.FechaNecesidad = If(linea.Fecha.HasValue, linea.Fecha.Value, Today)
                TempFecha.Cantidad = linea.Cantidad
                TempFecha.CantidadNeta = linea.Cantidad
                TempFecha.CantidadUnitaria = 1
                TempFecha.IDOrigen = linea.IDOrigen
                TempFecha.Origen = linea.IDOrigen
                TempFecha.IDLineaPlan = linea.IDLineaPlan
                TempFecha.AporteStock = 0
                lstTemp.Add(TempFecha)
            Next

            ProcessServer.ExecuteTask(Of DataAjustePorNiveles)(AddressOf AjustePorNivelesCompras, oDataNiveles, services)

            Utilidades.BulkCopy(Utilidades.GenericListToDataTable(Of tbPlanifAlmacenTrabajoCompras)(lstAlmacen), "tbPlanifAlmacenTrabajoCompras")
            Utilidades.BulkCopy(Utilidades.GenericListToDataTable(Of tbPlanifTempFechasCompras)(lstTemp), "tbPlanifTempFechasCompras")
            Dim dtNecesidades As DataTable = ProcessServer.ExecuteTask(Of DataAjustePorNiveles, DataTable)(AddressOf NecesidadesDesdeTempFechas, oDataNiveles, services)
            If dtNecesidades.Rows.Count > 0 Then
                Utilidades.BulkCopy(dtNecesidades, "tbPlanifNecesidadesCompra")
                Dim oAgrup As New DataAgrupNecCompras
                oAgrup.Dias = oParam.DiasAgrupacion
                ProcessServer.ExecuteTask(Of DataAgrupNecCompras)(AddressOf AgruparNecesidadesCompras, oAgrup, services)
            End If
        End If

        ProcessServer.ExecuteTask(Of Object)(AddressOf ActualizarPlanComprasTratados, Nothing, services)
    End Sub

    ''' <summary>
    ''' Gives each item of the work store the deepest level at which it stands below the plan's
    ''' items (the plan's own items stand at level 0), adding the components that the structures
    ''' reach. An item whose level rises is followed down again.
    ''' </summary>
    <Task()> Public Shared Sub CalcularNivelesCompras(ByVal data As DataAjustePorNiveles, ByVal services As ServiceProvider)
        Dim oExplosion As ExplosionArticuloInfo = services.GetService(Of ExplosionArticuloInfo)()
        Dim Pendientes As New Queue(Of tbPlanifAlmacenTrabajoCompras)(data.AlmacenTrabajo)
        While Pendientes.Count > 0
            Dim Padre As tbPlanifAlmacenTrabajoCompras = Pendientes.Dequeue
            Dim lstEstructura As List(Of DataPlanifEstructuraExplosion) = oExplosion.GetListExplosionArticulo(New General.DataObtenerEstExp(Padre.IDArticulo, False))
            If lstEstructura Is Nothing Then Continue While
            For Each dr As DataPlanifEstructuraExplosion In lstEstructura
                Dim Nivel As Integer = CInt(Padre.NivelMaximo) + dr.Nivel
                Dim Art As tbPlanifAlmacenTrabajoCompras = (From c In data.AlmacenTrabajo Where c.IDArticulo.ToLower = dr.IdComponente.ToLower).FirstOrDefault
                If Art Is Nothing OrElse Art.NivelMaximo < Nivel Then
                    ProcessServer.ExecuteTask(Of AlmacenTrabajoCompras.DataAltaAlmacenTrabajo, ArticuloPlanificacionInfo)(AddressOf AlmacenTrabajoCompras.AltaAlmacenTrabajo, New AlmacenTrabajoCompras.DataAltaAlmacenTrabajo(data.AlmacenTrabajo, dr.IdComponente, Nivel), services)
                    Art = (From c In data.AlmacenTrabajo Where c.IDArticulo.ToLower = dr.IdComponente.ToLower).First
                    Pendientes.Enqueue(Art)
                End If
            Next
        End While
    End Sub

    ''' <summary>
    ''' Nets the need records item by item, from the lowest level down, so an item is netted once
    ''' all the needs its parents pass down are in. Each item's records, by date, first take its
    ''' stock; a negative quantity is a supply in progress (a purchase or work order) and adds to
    ''' it. What is left of a need is its net need (CantidadNeta; AporteStock 1 where stock
    ''' covered part of it). The net need of a manufactured or phantom item, raised to its lot
    ''' when the parameters consider lots, is exploded into its components with its
    ''' manufacturing lead time, and what the lot adds beyond the need goes to stock. The store
    ''' keeps each item's gross, net and in-progress totals.
    ''' </summary>
    <Task()> Public Shared Sub AjustePorNivelesCompras(ByVal data As DataAjustePorNiveles, ByVal services As ServiceProvider)
        Dim oParam As ParamPlanifComprasInfo = ProcessServer.ExecuteTask(Of Object, ParamPlanifComprasInfo)(AddressOf ParamPlanifCompras.ObtenerParametrosCompra, Nothing, services)
        Dim Tratados As New List(Of String)
        Do
            Dim Art As tbPlanifAlmacenTrabajoCompras = (From c In data.AlmacenTrabajo Where Not Tratados.Contains(c.IDArticulo.ToLower) Order By c.NivelMaximo, c.IDArticulo).FirstOrDefault
            If Art Is Nothing Then Exit Do
            Tratados.Add(Art.IDArticulo.ToLower)

            Dim Stock As Double = Art.Stock
            Dim Bruto As Double = 0, Neto As Double = 0, EnCurso As Double = 0
            Dim Registros As List(Of tbPlanifTempFechasCompras) = (From t In data.TempFechas Where t.IDArticulo.ToLower = Art.IDArticulo.ToLower Order By t.FechaNecesidad, t.ID).ToList
            For Each TempFecha As tbPlanifTempFechasCompras In Registros
                If TempFecha.Cantidad < 0 Then
                    EnCurso += -TempFecha.Cantidad
                    Stock += -TempFecha.Cantidad
                    TempFecha.CantidadNeta = TempFecha.Cantidad
                    TempFecha.AporteStock = 0
                Else
                    Bruto += TempFecha.Cantidad
                    Dim Aporte As Double = Math.Max(0, Math.Min(Stock, CDbl(TempFecha.Cantidad)))
                    Stock -= Aporte
                    TempFecha.CantidadNeta = CDec(TempFecha.Cantidad - Aporte)
                    TempFecha.AporteStock = If(Aporte > 0, 1, 0)
                    Neto += TempFecha.CantidadNeta
                    If TempFecha.CantidadNeta > 0 AndAlso (Art.Produccion <> 0 OrElse Art.Fantasma <> 0) Then
                        Dim Cantidad As Double = TempFecha.CantidadNeta
                        If oParam.ConsiderarLote <> 0 AndAlso Art.Lote > Cantidad Then
                            Stock += Art.Lote - Cantidad
                            Cantidad = Art.Lote
                        End If
                        Dim Plazo As Double = ProcessServer.ExecuteTask(Of General.DataCalcularPlazoFabrica, Double)(AddressOf General.CalcularPlazoFabrica, New General.DataCalcularPlazoFabrica(Cantidad, Art.Factor, Art.PlazoFabrica, Art.FactorFabrica, Art.Lote), services)
                        TempFecha.Plazo = CDec(Plazo)
                        Dim oDataNec As New DataCalcularNecesidades(data.AlmacenTrabajo, data.TempFechas, Art.IDArticulo, TempFecha.IDLineaPlan, TempFecha.FechaNecesidad, Plazo, Cantidad, TempFecha.ID, CInt(Art.NivelMaximo), data.CacheCalendario)
                        ProcessServer.ExecuteTask(Of DataCalcularNecesidades)(AddressOf CalcularNecesidades, oDataNec, services)
                    ElseIf Art.Compra <> 0 Then
                        TempFecha.Plazo = Art.Plazo
                    End If
                End If
            Next
            Art.Bruto = CDec(Bruto)
            Art.Neto = CDec(Neto)
            Art.EnCurso = CDec(EnCurso)
            Art.Tratar = 0
        Loop
    End Sub

    ''' <summary>
    ''' The needs rows (tbPlanifNecesidadesCompra) of the purchased items' need records: each with
    ''' its plan line's document and customer, the plan line's origin (an exploded origin,
    ''' General.TratarOrigen, for a component), the stock before and after it, its gross and net
    ''' quantity, the need left to buy, its need date and the date to order it (its purchase lead
    ''' time before, on the company calendar).
    ''' </summary>
    <Task()> Public Shared Function NecesidadesDesdeTempFechas(ByVal data As DataAjustePorNiveles, ByVal services As ServiceProvider) As DataTable
        Dim dt As New DataTable("tbPlanifNecesidadesCompra")
        dt.Columns.Add("IDUsuario", GetType(Guid))
        dt.Columns.Add("Origen", GetType(Integer))
        dt.Columns.Add("Identificador", GetType(String))
        dt.Columns.Add("IDDocumento", GetType(String))
        dt.Columns.Add("NDocumento", GetType(String))
        dt.Columns.Add("IDArticulo", GetType(String))
        dt.Columns.Add("IDArticuloAnterior", GetType(String))
        dt.Columns.Add("IDArticuloInicial", GetType(String))
        dt.Columns.Add("IDCliente", GetType(String))
        dt.Columns.Add("IDProveedor", GetType(String))
        dt.Columns.Add("StockInicial", GetType(Double))
        dt.Columns.Add("StockFinal", GetType(Double))
        dt.Columns.Add("Cantidad", GetType(Double))
        dt.Columns.Add("CantidadNeta", GetType(Double))
        dt.Columns.Add("Necesidad", GetType(Double))
        dt.Columns.Add("FechaCompra", GetType(Date))
        dt.Columns.Add("FechaNecesidad", GetType(Date))
        dt.Columns.Add("FechaEntrega", GetType(Date))
        dt.Columns.Add("Semana", GetType(Integer))
        dt.Columns.Add("Mes", GetType(Integer))
        dt.Columns.Add("IDLineaPlan", GetType(Guid))
        dt.Columns.Add("IDGrupo", GetType(Integer))
        dt.Columns.Add("Plazo", GetType(Double))

        Dim Plan As New Dictionary(Of Guid, tbPlanifPlanCompras)
        For Each linea As tbPlanifPlanCompras In data.PlanCompras
            Plan(linea.IDLineaPlan) = linea
        Next
        For Each Art As tbPlanifAlmacenTrabajoCompras In data.AlmacenTrabajo
            If Art.Compra = 0 Then Continue For
            Dim Stock As Double = Art.Stock
            For Each TempFecha As tbPlanifTempFechasCompras In (From t In data.TempFechas Where t.IDArticulo.ToLower = Art.IDArticulo.ToLower Order By t.FechaNecesidad, t.ID)
                Dim linea As tbPlanifPlanCompras = Nothing
                Plan.TryGetValue(TempFecha.IDLineaPlan, linea)
                Dim dr As DataRow = dt.NewRow
                dr("IDUsuario") = TempFecha.IDUsuario
                Dim PrimerNivel As Boolean = (Not linea Is Nothing AndAlso TempFecha.Origen = linea.IDOrigen AndAlso TempFecha.CantidadUnitaria = 1 AndAlso TempFecha.IDArticuloAnterior = linea.IDArticulo AndAlso TempFecha.IDArticulo = linea.IDArticulo)
                If Not linea Is Nothing Then
                    dr("Origen") = If(PrimerNivel, linea.IDOrigen, General.TratarOrigen(linea.IDOrigen, services))
                    dr("Identificador") = linea.Identificador
                    dr("IDDocumento") = linea.IDDocumento
                    dr("NDocumento") = linea.NDocumento
                    dr("IDArticuloInicial") = linea.IDArticulo
                    If Not linea.IDCliente Is Nothing Then dr("IDCliente") = linea.IDCliente
                    If linea.Fecha.HasValue Then dr("FechaEntrega") = linea.Fecha.Value
                Else
                    dr("Origen") = TempFecha.IDOrigen
                End If
                dr("IDArticulo") = TempFecha.IDArticulo
                dr("IDArticuloAnterior") = TempFecha.IDArticuloAnterior
                If Not Art.IDProveedor Is Nothing Then dr("IDProveedor") = Art.IDProveedor
                dr("StockInicial") = Stock
                Dim Necesidad As Double = 0
                If TempFecha.Cantidad < 0 Then
                    Stock += -TempFecha.Cantidad
                Else
                    Stock -= (TempFecha.Cantidad - TempFecha.CantidadNeta)
                    Necesidad = TempFecha.CantidadNeta
                End If
                dr("StockFinal") = Stock
                dr("Cantidad") = TempFecha.Cantidad
                dr("CantidadNeta") = TempFecha.Cantidad
                dr("Necesidad") = Necesidad
                dr("FechaNecesidad") = TempFecha.FechaNecesidad
                dr("FechaCompra") = data.CacheCalendario.RestarFechaCalendario(TempFecha.FechaNecesidad, Art.Plazo)
                dr("Semana") = DatePart(DateInterval.WeekOfYear, TempFecha.FechaNecesidad, FirstDayOfWeek.Monday, FirstWeekOfYear.FirstFourDays)
                dr("Mes") = TempFecha.FechaNecesidad.Month
                dr("IDLineaPlan") = TempFecha.IDLineaPlan
                dr("IDGrupo") = 0
                dr("Plazo") = Art.Plazo
                dt.Rows.Add(dr)
            Next
        Next
        Return dt
    End Function

#End Region

End Class
