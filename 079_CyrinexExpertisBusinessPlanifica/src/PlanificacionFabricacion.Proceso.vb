Option Compare Text

Partial Public Class PlanificacionFabricacion

#Region "Proceso de planificación"

    ''' <summary>
    ''' Works out the user's production needs from the plan. A full launch (ActualizarPlan False)
    ''' first saves the rows that ReconstruirPlan gathered as the user's plan; the refreshes after
    ''' creating orders or adjusting dates (True) find the plan already saved. The needs, the work
    ''' store and the need records of the last run are replaced: every item of the plan and of
    ''' the manufactured structures below it gets its level, then the items are netted level by
    ''' level against their stock and supplies in progress, and each net need of a manufactured
    ''' item is exploded into its components' needs. The needs of manufactured items, if any, are
    ''' written and grouped by the user's grouping days, and the plan rows are marked as treated.
    ''' </summary>
    <Task()> Public Shared Sub ProcesoPlanificacionFabricacion(ByVal ActualizarPlan As Boolean, ByVal services As ServiceProvider)
        Dim IDUsuario As Guid = AdminData.GetSessionInfo.UserID
        Dim ParamPlanifFab As ParamPlanifFabricacionInfo = ProcessServer.ExecuteTask(Of Object, ParamPlanifFabricacionInfo)(AddressOf ParamPlanifFabricacion.ObtenerParametrosFabricacion, Nothing, services)

        Dim ProcessInfo As ProcessInfoPlanFabricacion = services.GetService(Of ProcessInfoPlanFabricacion)()
        If Not ActualizarPlan AndAlso ProcessInfo.List.Count > 0 Then
            Utilidades.BulkCopy(Utilidades.GenericListToDataTable(Of tbPlanifPlanFabricacion)(ProcessInfo.List), cnEntidad)
            ProcessInfo.List.Clear()
        End If

        'Resultados de la planificación anterior
        ProcessServer.ExecuteTask(Of Object)(AddressOf BorrarTempFechasFabricacion, Nothing, services)
        ProcessServer.ExecuteTask(Of Object)(AddressOf BorrarAlmacenTrabajoFabricacion, Nothing, services)
        ProcessServer.ExecuteTask(Of Object)(AddressOf NecesidadesFabricacionAgrup.BorrarFabricacionAgrup, Nothing, services)
        Dim filUsuario As New Filter
        filUsuario.Add(New GuidFilterItem("IDUsuario", IDUsuario))
        AdminData.Execute("DELETE FROM tbPlanifNecesidadesFabricacion WHERE " & AdminData.ComposeFilter(filUsuario), ExecuteCommand.NonQuery)

        Dim lstPlan As List(Of tbPlanifPlanFabricacion) = Utilidades.DataTableToGenericList(Of tbPlanifPlanFabricacion)(New PlanificacionFabricacion().Filter(New GuidFilterItem("IDUsuario", IDUsuario), "IDLineaPlan"))
        Dim lstAlmacen As New List(Of tbPlanifAlmacenTrabajoFabricacion)
        Dim lstTemp As New List(Of tbPlanifTempFechasFabricacion)
        Dim CacheCal As New CacheCalendario
        services.RegisterService(New General.DataContadorRegistros(0))

        If lstPlan.Count > 0 Then
            'Almacén de trabajo: los artículos del plan y sus niveles en las estructuras
            Dim idsPlan As Object() = (From c In lstPlan Select CObj(c.IDArticulo)).Distinct.ToArray
            Dim filArticulos As New Filter
            filArticulos.Add(New InListFilterItem("IDArticulo", idsPlan, FilterType.String))
            ProcessServer.ExecuteTask(Of AlmacenTrabajoFabricacion.DataAltaAlmacenTrabajo)(AddressOf AlmacenTrabajoFabricacion.AltaAlmacenTrabajoNew, New AlmacenTrabajoFabricacion.DataAltaAlmacenTrabajo(lstAlmacen, filArticulos), services)
            ProcessServer.ExecuteTask(Of DataAjustePorNiveles)(AddressOf CalcularNivelesFabricacion, New DataAjustePorNiveles(lstTemp, lstAlmacen, lstPlan, CacheCal, ActualizarPlan), services)

            'Necesidades de primer nivel: una por línea del plan
            For Each linea As tbPlanifPlanFabricacion In lstPlan
                Dim Temp As New tbPlanifTempFechasFabricacion
                Temp.ID = ProcessServer.ExecuteTask(Of Object, Integer)(AddressOf General.IncrementarContadorRegistros, Nothing, services)
                Temp.IDUsuario = IDUsuario
                Temp.IDArticulo = linea.IDArticulo
                Temp.IDArticuloAnterior = linea.IDArticulo
                Temp.FechaNecesidad = If(linea.Fecha.HasValue, linea.Fecha.Value, Today)
                Temp.Cantidad = linea.Cantidad
                Temp.CantidadNeta = linea.Cantidad
                Temp.CantidadUnitaria = 1
                Temp.IDOrigen = linea.IDOrigen
                Temp.IDLineaPlan = linea.IDLineaPlan
                Temp.AporteStock = 0
                lstTemp.Add(Temp)
            Next

            ProcessServer.ExecuteTask(Of DataAjustePorNiveles)(AddressOf AjustePorNivelesFabricacion, New DataAjustePorNiveles(lstTemp, lstAlmacen, lstPlan, CacheCal, ActualizarPlan), services)

            Utilidades.BulkCopy(Utilidades.GenericListToDataTable(Of tbPlanifAlmacenTrabajoFabricacion)(lstAlmacen), "tbPlanifAlmacenTrabajoFabricacion")
            Utilidades.BulkCopy(Utilidades.GenericListToDataTable(Of tbPlanifTempFechasFabricacion)(lstTemp), "tbPlanifTempFechasFabricacion")
            Dim dtNecesidades As DataTable = ProcessServer.ExecuteTask(Of DataAjustePorNiveles, DataTable)(AddressOf NecesidadesDesdeTempFechas, New DataAjustePorNiveles(lstTemp, lstAlmacen, lstPlan, CacheCal, ActualizarPlan), services)
            If dtNecesidades.Rows.Count > 0 Then
                Utilidades.BulkCopy(dtNecesidades, "tbPlanifNecesidadesFabricacion")
                ProcessServer.ExecuteTask(Of DataAgrupNecesidadesFab)(AddressOf AgruparNecesidadesFabricacion, New DataAgrupNecesidadesFab(ParamPlanifFab.DiasAgrupacion, Nothing), services)
            End If
        End If

        ProcessServer.ExecuteTask(Of Object)(AddressOf ActualizarPlanFabricacionTratados, Nothing, services)
    End Sub

    ''' <summary>
    ''' Gives each item of the work store the deepest level at which it stands below the plan's
    ''' items (the plan's own items stand at level 0), adding the manufactured components that
    ''' the structures reach. An item whose level rises is followed down again.
    ''' </summary>
    <Task()> Public Shared Sub CalcularNivelesFabricacion(ByVal data As DataAjustePorNiveles, ByVal services As ServiceProvider)
        Dim ExplosionInfo As ExplosionArticuloInfo = services.GetService(Of ExplosionArticuloInfo)()
        Dim Pendientes As New Queue(Of tbPlanifAlmacenTrabajoFabricacion)(data.AlmacenTrabajo)
        While Pendientes.Count > 0
            Dim Padre As tbPlanifAlmacenTrabajoFabricacion = Pendientes.Dequeue
            Dim LstExpl As List(Of DataPlanifEstructuraExplosion) = ExplosionInfo.GetListExplosionArticulo(New General.DataObtenerEstExp(Padre.IDArticulo, True))
            If LstExpl Is Nothing Then Continue While
            For Each Componente As DataPlanifEstructuraExplosion In LstExpl
                Dim Nivel As Integer = Padre.NivelMaximo + Componente.Nivel
                Dim Art As tbPlanifAlmacenTrabajoFabricacion = (From c In data.AlmacenTrabajo Where c.IDArticulo.ToLower = Componente.IdComponente.ToLower).FirstOrDefault
                If Art Is Nothing OrElse Art.NivelMaximo < Nivel Then
                    ProcessServer.ExecuteTask(Of AlmacenTrabajoFabricacion.DataAltaAlmacenTrabajo, ArticuloPlanificacionInfo)(AddressOf AlmacenTrabajoFabricacion.AltaAlmacenTrabajo, New AlmacenTrabajoFabricacion.DataAltaAlmacenTrabajo(data.AlmacenTrabajo, Componente.IdComponente, Nivel, False), services)
                    Art = (From c In data.AlmacenTrabajo Where c.IDArticulo.ToLower = Componente.IdComponente.ToLower).First
                    Pendientes.Enqueue(Art)
                End If
            Next
        End While
    End Sub

    ''' <summary>
    ''' Nets the need records item by item, from the lowest level down, so an item is netted once
    ''' all the needs its parents pass down are in. Each item's records, by date, first take its
    ''' stock; a negative quantity is a supply in progress and adds to it. What is left of a need
    ''' is its net need (CantidadNeta; AporteStock 1 where stock covered part of it). The net need
    ''' of a manufactured or phantom item, raised to its lot when the parameters consider lots, is
    ''' exploded into its components with its manufacturing lead time, and what the lot adds
    ''' beyond the need goes to stock. The store keeps each item's gross, net and in-progress
    ''' totals.
    ''' </summary>
    <Task()> Public Shared Sub AjustePorNivelesFabricacion(ByVal data As DataAjustePorNiveles, ByVal services As ServiceProvider)
        Dim ParamPlanifFab As ParamPlanifFabricacionInfo = ProcessServer.ExecuteTask(Of Object, ParamPlanifFabricacionInfo)(AddressOf ParamPlanifFabricacion.ObtenerParametrosFabricacion, Nothing, services)
        Dim Tratados As New List(Of String)
        Do
            Dim Art As tbPlanifAlmacenTrabajoFabricacion = (From c In data.AlmacenTrabajo Where Not Tratados.Contains(c.IDArticulo.ToLower) Order By c.NivelMaximo, c.IDArticulo).FirstOrDefault
            If Art Is Nothing Then Exit Do
            Tratados.Add(Art.IDArticulo.ToLower)

            Dim Stock As Double = Art.Stock
            Dim Bruto As Double = 0, Neto As Double = 0, EnCurso As Double = 0
            Dim Registros As List(Of tbPlanifTempFechasFabricacion) = (From t In data.TempFechas Where t.IDArticulo.ToLower = Art.IDArticulo.ToLower Order By t.FechaNecesidad, t.ID).ToList
            For Each Registro As tbPlanifTempFechasFabricacion In Registros
                If Registro.Cantidad < 0 Then
                    EnCurso += -Registro.Cantidad
                    Stock += -Registro.Cantidad
                    Registro.CantidadNeta = Registro.Cantidad
                    Registro.AporteStock = 0
                Else
                    Bruto += Registro.Cantidad
                    Dim Aporte As Double = Math.Max(0, Math.Min(Stock, CDbl(Registro.Cantidad)))
                    Stock -= Aporte
                    Registro.CantidadNeta = CDec(Registro.Cantidad - Aporte)
                    Registro.AporteStock = If(Aporte > 0, 1, 0)
                    Neto += Registro.CantidadNeta
                    If Registro.CantidadNeta > 0 AndAlso (Art.Produccion <> 0 OrElse Art.Fantasma) Then
                        Dim QFabricar As Double = Registro.CantidadNeta
                        If ParamPlanifFab.ConsiderarLote <> 0 AndAlso Art.Lote > QFabricar Then
                            Stock += Art.Lote - QFabricar
                            QFabricar = Art.Lote
                        End If
                        Dim Plazo As Double = ProcessServer.ExecuteTask(Of General.DataCalcularPlazoFabrica, Double)(AddressOf General.CalcularPlazoFabrica, New General.DataCalcularPlazoFabrica(QFabricar, Art.Factor, Art.PlazoFabrica, Art.FactorFabrica, Art.Lote), services)
                        Registro.Plazo = CDec(Plazo)
                        Dim DataNec As New DataCalcNecesidades(data.AlmacenTrabajo, data.TempFechas, Art.IDArticulo, Registro.IDLineaPlan, Registro.FechaNecesidad, Plazo, QFabricar, Registro.ID, Art.NivelMaximo, data.CacheCal, ParamPlanifFab.PorcentajeRechazo <> 0)
                        ProcessServer.ExecuteTask(Of DataCalcNecesidades)(AddressOf CalcularNecesidades, DataNec, services)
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
    ''' The needs rows (tbPlanifNecesidadesFabricacion) of the manufactured items' need records:
    ''' each with its plan line's document and customer, the plan line's origin (an exploded
    ''' origin, General.TratarOrigen, for a component), the stock before and after it, its gross
    ''' and net quantity, the need left to make, its need date and the date to start making it.
    ''' </summary>
    <Task()> Public Shared Function NecesidadesDesdeTempFechas(ByVal data As DataAjustePorNiveles, ByVal services As ServiceProvider) As DataTable
        Dim dt As New DataTable("tbPlanifNecesidadesFabricacion")
        dt.Columns.Add("IDUsuario", GetType(Guid))
        dt.Columns.Add("Origen", GetType(Integer))
        dt.Columns.Add("Identificador", GetType(String))
        dt.Columns.Add("IDDocumento", GetType(String))
        dt.Columns.Add("NDocumento", GetType(String))
        dt.Columns.Add("IDArticulo", GetType(String))
        dt.Columns.Add("IDArticuloAnterior", GetType(String))
        dt.Columns.Add("IDArticuloInicial", GetType(String))
        dt.Columns.Add("IDCliente", GetType(String))
        dt.Columns.Add("StockInicial", GetType(Double))
        dt.Columns.Add("StockFinal", GetType(Double))
        dt.Columns.Add("Cantidad", GetType(Double))
        dt.Columns.Add("CantidadNeta", GetType(Double))
        dt.Columns.Add("Necesidad", GetType(Double))
        dt.Columns.Add("OrigenPlanProductos", GetType(Integer))
        dt.Columns.Add("CreadaOrden", GetType(Integer))
        dt.Columns.Add("FechaFabricacion", GetType(Date))
        dt.Columns.Add("FechaNecesidad", GetType(Date))
        dt.Columns.Add("FechaEntrega", GetType(Date))
        dt.Columns.Add("Semana", GetType(Integer))
        dt.Columns.Add("Mes", GetType(Integer))
        dt.Columns.Add("IDLineaPlan", GetType(Guid))
        dt.Columns.Add("IDGrupo", GetType(Integer))
        dt.Columns.Add("Plazo", GetType(Double))

        Dim Plan As New Dictionary(Of Guid, tbPlanifPlanFabricacion)
        For Each linea As tbPlanifPlanFabricacion In data.PlanFabricacion
            Plan(linea.IDLineaPlan) = linea
        Next
        For Each Art As tbPlanifAlmacenTrabajoFabricacion In data.AlmacenTrabajo
            If Art.Produccion = 0 Then Continue For
            Dim Stock As Double = Art.Stock
            For Each Registro As tbPlanifTempFechasFabricacion In (From t In data.TempFechas Where t.IDArticulo.ToLower = Art.IDArticulo.ToLower Order By t.FechaNecesidad, t.ID)
                Dim linea As tbPlanifPlanFabricacion = Nothing
                Plan.TryGetValue(Registro.IDLineaPlan, linea)
                Dim dr As DataRow = dt.NewRow
                dr("IDUsuario") = Registro.IDUsuario
                Dim PrimerNivel As Boolean = (Not linea Is Nothing AndAlso Registro.IDOrigen = linea.IDOrigen AndAlso Registro.IDArticulo = linea.IDArticulo AndAlso Registro.CantidadUnitaria = 1 AndAlso Registro.IDArticuloAnterior = linea.IDArticulo)
                If Not linea Is Nothing Then
                    dr("Origen") = If(PrimerNivel, linea.IDOrigen, General.TratarOrigen(linea.IDOrigen, services))
                    dr("Identificador") = linea.Identificador
                    dr("IDDocumento") = linea.IDDocumento
                    dr("NDocumento") = linea.NDocumento
                    dr("IDArticuloInicial") = linea.IDArticulo
                    If Not linea.IDCliente Is Nothing Then dr("IDCliente") = linea.IDCliente
                    If linea.Fecha.HasValue Then dr("FechaEntrega") = linea.Fecha.Value
                Else
                    dr("Origen") = Registro.IDOrigen
                End If
                dr("IDArticulo") = Registro.IDArticulo
                dr("IDArticuloAnterior") = Registro.IDArticuloAnterior
                dr("StockInicial") = Stock
                Dim Necesidad As Double = 0
                If Registro.Cantidad < 0 Then
                    Stock += -Registro.Cantidad
                Else
                    Stock -= (Registro.Cantidad - Registro.CantidadNeta)
                    Necesidad = Registro.CantidadNeta
                End If
                dr("StockFinal") = Stock
                dr("Cantidad") = Registro.Cantidad
                dr("CantidadNeta") = Registro.Cantidad
                dr("Necesidad") = Necesidad
                dr("OrigenPlanProductos") = 0
                dr("CreadaOrden") = 0
                dr("FechaNecesidad") = Registro.FechaNecesidad
                dr("FechaFabricacion") = data.CacheCal.RestarFechaCalendario(Registro.FechaNecesidad, Registro.Plazo)
                dr("Semana") = DatePart(DateInterval.WeekOfYear, Registro.FechaNecesidad, FirstDayOfWeek.Monday, FirstWeekOfYear.FirstFourDays)
                dr("Mes") = Registro.FechaNecesidad.Month
                dr("IDLineaPlan") = Registro.IDLineaPlan
                dr("IDGrupo") = 0
                dr("Plazo") = Registro.Plazo
                dt.Rows.Add(dr)
            Next
        Next
        Return dt
    End Function

#End Region

End Class
