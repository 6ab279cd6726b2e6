Option Compare Text

''' <summary>
''' The work order's processes: the saving of an order as one document (MntoOT's update tasks:
''' keys, number, counter reading, defaults, the preventive plan's last intervention, the planned
''' materials and contract of its plan, the control lines' start date and stock corrections, and the
''' stock detail left for the screen), the plan's last intervention when orders close or go, the
''' planned lines of a plan, and the stock movements of the material control lines.
''' </summary>
Public Class ProcesoOT

#Region " Documento "

    <Task()> Public Shared Function CrearDocumento(ByVal data As UpdatePackage, ByVal services As ServiceProvider) As DocumentoOT
        Return New DocumentoOT(data)
    End Function

    ''' <summary>
    ''' A new order takes an autonumeric IDOT; the new rows of its lists (actions, causes, defects,
    ''' control and planned lines) take their own autonumeric key and the order's IDOT.
    ''' </summary>
    <Task()> Public Shared Sub AsignarClavesPrimarias(ByVal doc As DocumentoOT, ByVal services As ServiceProvider)
        Dim cab As DataRow = doc.HeaderRow
        If Length(cab("IDOT")) = 0 Then cab("IDOT") = AdminData.GetAutoNumeric
        AsignarClavesHijos(doc.dtAcciones, doc.PrimaryKeyAccionesOT(0), cab("IDOT"))
        AsignarClavesHijos(doc.dtCausas, doc.PrimaryKeyCausasOT(0), cab("IDOT"))
        AsignarClavesHijos(doc.dtDefectos, doc.PrimaryKeyDefectosOT(0), cab("IDOT"))
        AsignarClavesHijos(doc.dtOTControlLinea, doc.PrimaryKeyControlLinea(0), cab("IDOT"))
        AsignarClavesHijos(doc.dtOtPrevLinea, doc.PrimaryKeyPrevLinea(0), cab("IDOT"))
    End Sub

    Private Shared Sub AsignarClavesHijos(ByVal dt As DataTable, ByVal clave As String, ByVal IDOT As Object)
        If dt Is Nothing Then Exit Sub
        For Each dr As DataRow In dt.Rows
            If dr.RowState = DataRowState.Added Then
                If Length(dr(clave)) = 0 Then dr(clave) = AdminData.GetAutoNumeric
                If Length(dr("IDOT")) = 0 OrElse dr("IDOT") <> IDOT Then dr("IDOT") = IDOT
            End If
        Next
    End Sub

    ''' <summary>
    ''' A new order takes its number (NROT) from its counter, or from the default counter of the
    ''' orders when it names none. Without any counter the number typed stands; with neither it is an
    ''' error.
    ''' </summary>
    <Task()> Public Shared Sub AsignarContador(ByVal doc As DocumentoOT, ByVal services As ServiceProvider)
        Dim cab As DataRow = doc.HeaderRow
        If cab.RowState <> DataRowState.Added Then Exit Sub
        If Length(cab("IDContador")) = 0 Then
            Dim datos As New Contador.DatosDefaultCounterValue(cab, GetType(MntoOT).Name, "NROT", Nothing)
            ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, datos, services)
        End If
        If Length(cab("IDContador")) > 0 Then
            cab("NROT") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, CStr(cab("IDContador")), services)
        ElseIf Length(cab("NROT")) = 0 Then
            ApplicationService.GenerateError("No se ha configurado un contador predeterminado para la Orden de Trabajo.")
        End If
    End Sub

    ''' <summary>
    ''' An order of a preventive plan planned by a usage counter records, when it has none, the
    ''' counter's last reading (UltimaMedida) as the reading the order was made at.
    ''' </summary>
    <Task()> Public Shared Sub AsignarMedidaContador(ByVal doc As DocumentoOT, ByVal services As ServiceProvider)
        Dim cab As DataRow = doc.HeaderRow
        If Length(cab("MedidaContador")) > 0 OrElse Length(cab("IDPreventivo")) = 0 OrElse Length(cab("IDActivo")) = 0 Then Exit Sub
        Dim drPlan As DataRow = PlanActivo(cab("IDPreventivo"), cab("IDActivo"))
        If drPlan Is Nothing Then Exit Sub
        If Nz(drPlan("ContadorFecha"), enumpaContadorFecha.Fecha) <> enumpaContadorFecha.Contador OrElse Length(drPlan("IDContadorPrev")) = 0 Then Exit Sub
        Dim dtContador As DataTable = New PreventivoContador().SelOnPrimaryKey(drPlan("IDContadorPrev"))
        If Not dtContador Is Nothing AndAlso dtContador.Rows.Count > 0 Then
            cab("MedidaContador") = Nz(dtContador.Rows(0)("UltimaMedida"), 0)
        End If
    End Sub

    ''' <summary>
    ''' Closing an order of a preventive plan makes it the last intervention of the asset's plan;
    ''' reopening it gives that place back to the plan's newest other closed order.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarPreventivoActivo(ByVal doc As DocumentoOT, ByVal services As ServiceProvider)
        Dim cab As DataRow = doc.HeaderRow
        If Length(cab("IDPreventivo")) = 0 OrElse Length(cab("IDActivo")) = 0 Then Exit Sub

        Dim FechaCierreAnterior As Object = DBNull.Value
        If cab.RowState = DataRowState.Modified AndAlso cab.HasVersion(DataRowVersion.Original) Then
            FechaCierreAnterior = cab("FechaCierre", DataRowVersion.Original)
        End If

        Dim dtPlan As DataTable = Nothing
        If Length(cab("FechaCierre")) > 0 Then
            If Length(FechaCierreAnterior) = 0 OrElse CDate(FechaCierreAnterior) <> CDate(cab("FechaCierre")) Then
                Dim datos As New DatosInsertFechaUltInter
                datos.IDOT = cab("IDOT")
                datos.NROT = cab("NROT") & String.Empty
                datos.IDPreventivo = cab("IDPreventivo")
                datos.IDActivo = cab("IDActivo")
                datos.FechaCierre = cab("FechaCierre")
                dtPlan = ProcessServer.ExecuteTask(Of DatosInsertFechaUltInter, DataTable)(AddressOf InsertarFechaUltIntervencion, datos, services)
            End If
        ElseIf Length(FechaCierreAnterior) > 0 Then
            Dim datos As New DatosEliminarFechaUltInter
            datos.IDOT = cab("IDOT")
            datos.NROT = cab("NROT") & String.Empty
            datos.IDPreventivo = cab("IDPreventivo")
            datos.IDActivo = cab("IDActivo")
            dtPlan = ProcessServer.ExecuteTask(Of DatosEliminarFechaUltInter, DataTable)(AddressOf EliminarFechaUltIntervencion, datos, services)
            If Not dtPlan Is Nothing Then
                For Each drPlan As DataRow In dtPlan.Rows
                    If Length(drPlan("IDOT")) = 0 Then AsignarUltimaOTCerrada(drPlan, cab("IDOT"))
                Next
            End If
        End If
        If Not dtPlan Is Nothing Then BusinessHelper.UpdateTable(dtPlan)
    End Sub

    ''' <summary>
    ''' Defaults of an order before it is saved: state, priority and currency from the parameters
    ''' and its rates at the request date; the control lines' dates (the order's date when they have
    ''' none), their hours as time of day, and the stock state of the material lines still without
    ''' one (not updated).
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresGenerales(ByVal doc As DocumentoOT, ByVal services As ServiceProvider)
        Dim cab As DataRow = doc.HeaderRow
        If Length(cab("IDEstadoOT")) = 0 Then cab("IDEstadoOT") = New Parametro().EstadoOT
        If Length(cab("IDPrioridad")) = 0 AndAlso Length(New Parametro().PrioridadOT) > 0 Then cab("IDPrioridad") = New Parametro().PrioridadOT
        If Length(cab("FechaSolicitud")) = 0 Then cab("FechaSolicitud") = Today
        If Length(cab("IDMoneda")) = 0 Then
            cab("IDMoneda") = ProcessServer.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, Nothing, services).ID
        End If
        If Length(cab("CambioA")) = 0 OrElse Length(cab("CambioB")) = 0 Then
            Dim datosMoneda As New Moneda.DatosObtenerMoneda
            datosMoneda.IDMoneda = CStr(cab("IDMoneda"))
            datosMoneda.Fecha = CDate(cab("FechaSolicitud"))
            Dim info As MonedaInfo = ProcessServer.ExecuteTask(Of Moneda.DatosObtenerMoneda, MonedaInfo)(AddressOf Moneda.ObtenerMoneda, datosMoneda, services)
            If Not info Is Nothing Then
                If Length(cab("CambioA")) = 0 Then cab("CambioA") = info.CambioA
                If Length(cab("CambioB")) = 0 Then cab("CambioB") = info.CambioB
            End If
        End If
        If Length(cab("Facturable")) = 0 Then cab("Facturable") = False
        If Length(cab("Impresa")) = 0 Then cab("Impresa") = False

        Dim FechaOT As Date = Today
        If Length(cab("FechaRealizacion")) > 0 Then FechaOT = CDate(cab("FechaRealizacion"))
        If Not doc.dtOTControlLinea Is Nothing Then
            For Each dr As DataRow In doc.dtOTControlLinea.Rows
                If dr.RowState = DataRowState.Added OrElse dr.RowState = DataRowState.Modified Then
                    If Length(dr("Fecha")) = 0 Then dr("Fecha") = FechaOT
                    If Length(dr("FechaFin")) = 0 Then dr("FechaFin") = dr("Fecha")
                    If Nz(dr("Tipo"), -1) = enumOTTipoLineasControl.Material AndAlso Length(dr("EstadoStock")) = 0 Then
                        dr("EstadoStock") = enumavlEstadoStock.avlNoActualizado
                    End If
                    ProcessServer.ExecuteTask(Of DataRow)(AddressOf MntoOTControlLinea.AsignarHoras, dr, services)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' An order of a preventive plan without planned materials gets those of the asset's plan.
    ''' </summary>
    <Task()> Public Shared Sub GenerarMateriales(ByVal doc As DocumentoOT, ByVal services As ServiceProvider)
        Dim cab As DataRow = doc.HeaderRow
        If Length(cab("IDPreventivo")) = 0 OrElse Length(cab("IDActivo")) = 0 Then Exit Sub
        If TieneLineasPrevistas(doc, enumOTTipoLineasPrev.Material) Then Exit Sub

        Dim datos As New DatosGeneraMatPrevOT
        datos.IDOT = cab("IDOT")
        datos.IDPreventivo = cab("IDPreventivo")
        datos.IDActivo = cab("IDActivo")
        datos.IDMoneda = cab("IDMoneda") & String.Empty
        datos.DtOTM = New MntoOTPrevLinea().AddNew
        ProcessServer.ExecuteTask(Of DatosGeneraMatPrevOT)(AddressOf GeneraMaterialesPrevistosOT, datos, services)
        GrabarLineasPrevistas(doc, datos.DtOTM)
    End Sub

    ''' <summary>
    ''' An order of a preventive plan done by a contractor gets, when it has no planned contract
    ''' line, the contract line of the asset's plan.
    ''' </summary>
    <Task()> Public Shared Sub GenerarContratas(ByVal doc As DocumentoOT, ByVal services As ServiceProvider)
        Dim cab As DataRow = doc.HeaderRow
        If Length(cab("IDPreventivo")) = 0 OrElse Length(cab("IDActivo")) = 0 Then Exit Sub
        If TieneLineasPrevistas(doc, enumOTTipoLineasPrev.Subcontratas) Then Exit Sub

        Dim datos As New DatosGenerarContPrevOT
        datos.IDOT = cab("IDOT")
        datos.IDPreventivo = cab("IDPreventivo")
        datos.IDActivo = cab("IDActivo")
        datos.IDHora = New Parametro().HoraPred
        datos.DtOTMC = New MntoOTPrevLinea().AddNew
        ProcessServer.ExecuteTask(Of DatosGenerarContPrevOT)(AddressOf GeneraContrataPrevistosOT, datos, services)
        GrabarLineasPrevistas(doc, datos.DtOTMC)
    End Sub

    Private Shared Function TieneLineasPrevistas(ByVal doc As DocumentoOT, ByVal Tipo As enumOTTipoLineasPrev) As Boolean
        If doc.dtOtPrevLinea Is Nothing Then Return False
        For Each dr As DataRow In doc.dtOtPrevLinea.Rows
            If dr.RowState <> DataRowState.Deleted AndAlso Nz(dr("Tipo"), -1) = Tipo Then Return True
        Next
        Return False
    End Function

    Private Shared Sub GrabarLineasPrevistas(ByVal doc As DocumentoOT, ByVal dt As DataTable)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Exit Sub
        BusinessHelper.UpdateTable(dt)
        If Not doc.dtOtPrevLinea Is Nothing Then
            For Each dr As DataRow In dt.Rows
                doc.dtOtPrevLinea.ImportRow(dr)
            Next
            doc.dtOtPrevLinea.AcceptChanges()
        End If
    End Sub

    ''' <summary>
    ''' After the order is saved: its start date (FechaInicio) becomes the earliest date of its
    ''' control lines, and the stock movements of its material lines follow what the lines now say
    ''' (article, warehouse, quantity). The corrections go to the run's stock detail.
    ''' </summary>
    <Task()> Public Shared Sub ProcesosOTControlLinea(ByVal doc As DocumentoOT, ByVal services As ServiceProvider)
        Dim cab As DataRow = doc.HeaderRow
        If cab Is Nothing OrElse doc.dtOTControlLinea Is Nothing Then Exit Sub

        Dim FechaInicio As Date = Date.MinValue
        For Each dr As DataRow In doc.dtOTControlLinea.Rows
            If dr.RowState = DataRowState.Deleted OrElse Length(dr("Fecha")) = 0 Then Continue For
            If FechaInicio = Date.MinValue OrElse CDate(dr("Fecha")) < FechaInicio Then FechaInicio = CDate(dr("Fecha"))
        Next
        Dim NuevaFecha As Object = IIf(FechaInicio = Date.MinValue, DBNull.Value, FechaInicio)
        If Not AreEquals(cab("FechaInicio"), NuevaFecha) AndAlso Not (Length(cab("FechaInicio")) = 0 AndAlso FechaInicio = Date.MinValue) Then
            cab("FechaInicio") = NuevaFecha
            BusinessHelper.UpdateTable(doc.HeaderTable)
        End If

        Dim log As MntoOTLogProcess = services.GetService(Of MntoOTLogProcess)()
        Dim resultados As New List(Of StockUpdateData)(log.StockUpdateData)
        Dim corregidas As Boolean
        For Each dr As DataRow In doc.dtOTControlLinea.Rows
            If dr.RowState = DataRowState.Deleted Then Continue For
            If Nz(dr("Tipo"), -1) <> enumOTTipoLineasControl.Material Then Continue For
            If Nz(dr("EstadoStock"), 0) <> EstadoStock.ConMovimiento OrElse Length(dr("IDMovimiento")) = 0 Then Continue For
            Dim datos As New DatosCorregirMovimiento
            datos.DrLinea = dr
            datos.Delete = False
            Dim r As StockUpdateData = ProcessServer.ExecuteTask(Of DatosCorregirMovimiento, StockUpdateData)(AddressOf CorregirMovimiento, datos, services)
            If Not r Is Nothing Then
                resultados.Add(r)
                corregidas = True
            End If
        Next
        log.StockUpdateData = resultados.ToArray()
        If corregidas Then BusinessHelper.UpdateTable(doc.dtOTControlLinea)
    End Sub

    ''' <summary>
    ''' Leaves the stock detail of the run (its corrections and movements) in the call context, where
    ''' the order's screen reads it once the order is saved.
    ''' </summary>
    <Task()> Public Shared Sub DetalleActualizacionStocks(ByVal doc As DocumentoOT, ByVal services As ServiceProvider)
        Dim log As MntoOTLogProcess = services.GetService(Of MntoOTLogProcess)()
        If Not log.StockUpdateData Is Nothing AndAlso log.StockUpdateData.Length > 0 Then
            System.Runtime.Remoting.Messaging.CallContext.SetData(GetType(MntoOTLogProcess).Name, log)
        End If
    End Sub

#End Region

#Region " Última intervención del preventivo "

    <Serializable()> Public Class DatosInsertFechaUltInter
        Public IDOT As Integer
        Public NROT As String
        Public IDPreventivo As String
        Public IDActivo As String
        Public FechaCierre As Date
    End Class

    ''' <summary>
    ''' The asset's plan takes the closed order as its last intervention (FechaUltima, IDOT, NROT)
    ''' unless it already has a later one. Returns the plan's rows, changed or not; Nothing when the
    ''' asset is not in the plan.
    ''' </summary>
    <Task()> Public Shared Function InsertarFechaUltIntervencion(ByVal data As DatosInsertFechaUltInter, ByVal services As ServiceProvider) As DataTable
        Dim dt As DataTable = PlanesActivo(data.IDPreventivo, data.IDActivo)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return Nothing
        For Each dr As DataRow In dt.Rows
            If Length(dr("FechaUltima")) = 0 OrElse CDate(dr("FechaUltima")) <= data.FechaCierre OrElse AreEquals(dr("IDOT"), data.IDOT) Then
                dr("FechaUltima") = data.FechaCierre
                dr("IDOT") = data.IDOT
                dr("NROT") = data.NROT
            End If
        Next
        Return dt
    End Function

    <Serializable()> Public Class DatosEliminarFechaUltInter
        Public IDOT As Integer
        Public NROT As String
        Public IDPreventivo As String
        Public IDActivo As String
    End Class

    ''' <summary>
    ''' The order stops being the last intervention of the asset's plan: where the plan names it, its
    ''' last intervention is cleared. Returns the plan's rows; Nothing when the asset is not in the
    ''' plan.
    ''' </summary>
    <Task()> Public Shared Function EliminarFechaUltIntervencion(ByVal data As DatosEliminarFechaUltInter, ByVal services As ServiceProvider) As DataTable
        Dim dt As DataTable = PlanesActivo(data.IDPreventivo, data.IDActivo)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return Nothing
        For Each dr As DataRow In dt.Rows
            If AreEquals(dr("IDOT"), data.IDOT) OrElse (Length(dr("IDOT")) = 0 AndAlso Length(data.NROT) > 0 AndAlso AreEquals(dr("NROT"), data.NROT)) Then
                dr("FechaUltima") = DBNull.Value
                dr("IDOT") = DBNull.Value
                dr("NROT") = DBNull.Value
            End If
        Next
        Return dt
    End Function

    <Serializable()> Public Class DatosActFechaUltInter
        Public IDPreventivo As String
        Public IDActivo As String
    End Class

    ''' <summary>
    ''' An asset's plan without a last intervention takes the newest closed order of the plan and
    ''' asset as such. Returns the plan's rows; Nothing when the asset is not in the plan.
    ''' </summary>
    <Task()> Public Shared Function ActualizarFechaUltIntervencion(ByVal data As DatosActFechaUltInter, ByVal services As ServiceProvider) As DataTable
        Dim dt As DataTable = PlanesActivo(data.IDPreventivo, data.IDActivo)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return Nothing
        For Each dr As DataRow In dt.Rows
            If Length(dr("IDOT")) = 0 Then AsignarUltimaOTCerrada(dr, Nothing)
        Next
        Return dt
    End Function

    ''' <summary>The newest closed order of the plan's asset (other than IDOTExcluida) as its last intervention.</summary>
    Private Shared Sub AsignarUltimaOTCerrada(ByVal drPlan As DataRow, ByVal IDOTExcluida As Object)
        Dim f As New Filter
        f.Add(New StringFilterItem("IDPreventivo", drPlan("IDPreventivo")))
        f.Add(New StringFilterItem("IDActivo", drPlan("IDActivo")))
        f.Add(New IsNullFilterItem("FechaCierre", False))
        If Length(IDOTExcluida) > 0 Then f.Add(New NumberFilterItem("IDOT", FilterOperator.NotEqual, IDOTExcluida))
        Dim dtOT As DataTable = New MntoOT().Filter(f, "FechaCierre DESC, NROT DESC")
        If Not dtOT Is Nothing AndAlso dtOT.Rows.Count > 0 Then
            drPlan("FechaUltima") = dtOT.Rows(0)("FechaCierre")
            drPlan("IDOT") = dtOT.Rows(0)("IDOT")
            drPlan("NROT") = dtOT.Rows(0)("NROT")
        End If
    End Sub

    Private Shared Function PlanesActivo(ByVal IDPreventivo As String, ByVal IDActivo As String) As DataTable
        Dim f As New Filter
        f.Add(New StringFilterItem("IDPreventivo", IDPreventivo))
        f.Add(New StringFilterItem("IDActivo", IDActivo))
        Return New PreventivoActivo().Filter(f)
    End Function

    Private Shared Function PlanActivo(ByVal IDPreventivo As String, ByVal IDActivo As String) As DataRow
        Dim dt As DataTable = PlanesActivo(IDPreventivo, IDActivo)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)
    End Function

#End Region

#Region " Líneas previstas del preventivo "

    <Serializable()> Public Class DatosGeneraMatPrevOT
        Public IDOT As Integer
        Public IDPreventivo As String
        Public IDActivo As String
        Public IDMoneda As String
        ''' <summary>The planned lines' table (MntoOTPrevLinea) the new rows are added to.</summary>
        Public DtOTM As DataTable
    End Class

    ''' <summary>
    ''' One planned material line (unsaved, in DtOTM) for each material of the asset's plan: its
    ''' article and quantity, priced by the planned lines' rules (the article's supplier tariff, else
    ''' its stock price) at the order's request date.
    ''' </summary>
    <Task()> Public Shared Sub GeneraMaterialesPrevistosOT(ByVal data As DatosGeneraMatPrevOT, ByVal services As ServiceProvider)
        Dim drPlan As DataRow = PlanActivo(data.IDPreventivo, data.IDActivo)
        If drPlan Is Nothing Then Exit Sub
        Dim dtMat As DataTable = New PreventivoMaterial().Filter(New NumberFilterItem("IDLineaActivo", drPlan("IDLineaActivo")))
        If dtMat Is Nothing OrElse dtMat.Rows.Count = 0 Then Exit Sub

        Dim contexto As BusinessData = ContextoOT(data.IDOT)
        Dim lineas As New MntoOTPrevLinea
        For Each drMat As DataRow In dtMat.Rows
            Dim dr As DataRow = data.DtOTM.NewRow
            dr("IDMntoOTPrev") = AdminData.GetAutoNumeric
            dr("IDOT") = data.IDOT
            dr("Tipo") = enumOTTipoLineasPrev.Material
            dr("QPrev") = Nz(drMat("QCantidad"), 0)
            dr("UDValoracion") = 1
            AplicarRegla(lineas, "IDArticulo", drMat("IDArticulo"), dr, contexto, services)
            data.DtOTM.Rows.Add(dr)
        Next
    End Sub

    <Serializable()> Public Class DatosGenerarContPrevOT
        Public IDOT As Integer
        Public IDPreventivo As String
        ''' <summary>The hour type the contract's time is priced at.</summary>
        Public IDHora As String
        ''' <summary>The planned lines' table (MntoOTPrevLinea) the new rows are added to.</summary>
        Public DtOTMC As DataTable
        Public IDActivo As String
    End Class

    ''' <summary>
    ''' When the asset's plan is done by a contractor (ConContrata, IDProveedor), one planned
    ''' contract line (unsaved, in DtOTMC): the contractor, the plan's planned time in hours at the
    ''' given hour type, its amount by the planned lines' rules.
    ''' </summary>
    <Task()> Public Shared Sub GeneraContrataPrevistosOT(ByVal data As DatosGenerarContPrevOT, ByVal services As ServiceProvider)
        Dim drPlan As DataRow = PlanActivo(data.IDPreventivo, data.IDActivo)
        If drPlan Is Nothing Then Exit Sub
        If Not CBool(Nz(drPlan("ConContrata"), False)) OrElse Length(drPlan("IDProveedor")) = 0 Then Exit Sub

        Dim Tiempo As Double = 0
        Dim dtPrev As DataTable = New PreventivoCabecera().SelOnPrimaryKey(data.IDPreventivo)
        If Not dtPrev Is Nothing AndAlso dtPrev.Rows.Count > 0 Then Tiempo = Nz(dtPrev.Rows(0)("TiempoPrev"), 0)

        Dim contexto As BusinessData = ContextoOT(data.IDOT)
        Dim lineas As New MntoOTPrevLinea
        Dim dr As DataRow = data.DtOTMC.NewRow
        dr("IDMntoOTPrev") = AdminData.GetAutoNumeric
        dr("IDOT") = data.IDOT
        dr("Tipo") = enumOTTipoLineasPrev.Subcontratas
        dr("QPrev") = 1
        dr("UDValoracion") = 1
        If Length(data.IDHora) > 0 Then dr("IDHora") = data.IDHora
        dr("UDTiempo") = enumorTiempo.Horas
        dr("TiempoOperario") = Tiempo
        AplicarRegla(lineas, "IDContrata", drPlan("IDProveedor"), dr, contexto, services)
        AplicarRegla(lineas, "TiempoOperario", Tiempo, dr, contexto, services)
        data.DtOTMC.Rows.Add(dr)
    End Sub

    ''' <summary>The context the planned lines' rules price at: the order's request date.</summary>
    Private Shared Function ContextoOT(ByVal IDOT As Integer) As BusinessData
        Dim contexto As New BusinessData
        Dim dtOT As DataTable = New MntoOT().SelOnPrimaryKey(IDOT)
        If Not dtOT Is Nothing AndAlso dtOT.Rows.Count > 0 AndAlso Length(dtOT.Rows(0)("FechaSolicitud")) > 0 Then
            contexto("FechaSolicitud") = dtOT.Rows(0)("FechaSolicitud")
        Else
            contexto("FechaSolicitud") = Today
        End If
        Return contexto
    End Function

    ''' <summary>Runs a column's rule of a business object on a row (through its values) and keeps the result in the row.</summary>
    Private Shared Sub AplicarRegla(ByVal bo As BusinessHelper, ByVal columna As String, ByVal valor As Object, ByVal dr As DataRow, ByVal contexto As BusinessData, ByVal services As ServiceProvider)
        Dim current As New BusinessData(dr)
        bo.ApplyBusinessRule(columna, valor, current, contexto, services)
        For Each col As DataColumn In dr.Table.Columns
            If current.ContainsKey(col.ColumnName) AndAlso Not col.ReadOnly AndAlso Not AreEquals(dr(col), current(col.ColumnName)) Then
                dr(col) = IIf(current(col.ColumnName) Is Nothing, DBNull.Value, current(col.ColumnName))
            End If
        Next
    End Sub

#End Region

#Region " Fecha de inicio de la OT "

    <Serializable()> Public Class DatosCalcFechaInicio
        Public DrLinea As DataRow
        ''' <summary>The line is being deleted: its date no longer counts.</summary>
        Public Delete As Boolean
    End Class

    ''' <summary>
    ''' The order's start date (MntoOT.FechaInicio) after a control line is saved or deleted: the
    ''' earliest date of its control lines, the line's own (new) date counted unless it is deleted.
    ''' Returns that date; Date.MinValue when no line has a date (the order's start date is cleared).
    ''' </summary>
    <Task()> Public Shared Function CalcularFechaInicio(ByVal data As DatosCalcFechaInicio, ByVal services As ServiceProvider) As Date
        Dim linea As BusinessData = ValoresLinea(data.DrLinea)
        If Length(linea("IDOT")) = 0 Then Return Date.MinValue

        Dim FechaInicio As Date = Date.MinValue
        Dim dtLineas As DataTable = New MntoOTControlLinea().Filter(New NumberFilterItem("IDOT", linea("IDOT")))
        For Each dr As DataRow In dtLineas.Rows
            If AreEquals(dr("IDMntoOTControl"), linea("IDMntoOTControl")) OrElse Length(dr("Fecha")) = 0 Then Continue For
            If FechaInicio = Date.MinValue OrElse CDate(dr("Fecha")) < FechaInicio Then FechaInicio = CDate(dr("Fecha"))
        Next
        If Not data.Delete AndAlso Length(linea("Fecha")) > 0 Then
            If FechaInicio = Date.MinValue OrElse CDate(linea("Fecha")) < FechaInicio Then FechaInicio = CDate(linea("Fecha"))
        End If

        Dim dtOT As DataTable = New MntoOT().SelOnPrimaryKey(linea("IDOT"))
        If Not dtOT Is Nothing AndAlso dtOT.Rows.Count > 0 Then
            Dim drOT As DataRow = dtOT.Rows(0)
            If FechaInicio = Date.MinValue Then
                If Length(drOT("FechaInicio")) > 0 Then drOT("FechaInicio") = DBNull.Value
            ElseIf Length(drOT("FechaInicio")) = 0 OrElse CDate(drOT("FechaInicio")) <> FechaInicio Then
                drOT("FechaInicio") = FechaInicio
            End If
            If drOT.RowState = DataRowState.Modified Then BusinessHelper.UpdateTable(dtOT)
        End If
        Return FechaInicio
    End Function

    ''' <summary>A line's values, also of a line deleted or taken out of its table (its last values).</summary>
    Private Shared Function ValoresLinea(ByVal dr As DataRow) As BusinessData
        If dr.RowState = DataRowState.Detached AndAlso Not dr.HasVersion(DataRowVersion.Default) Then
            Dim valores As New BusinessData
            For Each col As DataColumn In dr.Table.Columns
                If dr.HasVersion(DataRowVersion.Original) Then valores(col.ColumnName) = dr(col, DataRowVersion.Original)
            Next
            Return valores
        End If
        Return New BusinessData(dr)
    End Function

#End Region

#Region " Stocks de los materiales "

    <Serializable()> Public Class DatosActualizarStock
        Public IDOT As Integer
        ''' <summary>The control line (IDMntoOTControl) to update; 0 for every pending material line of the order.</summary>
        Public DrLinea As Integer
    End Class

    ''' <summary>
    ''' Takes out of stock what the order's pending material lines (EstadoStock not updated or empty)
    ''' consumed: each one, an output against the asset of its quantity (QConsumida) from its
    ''' warehouse, recorded in the stock history, the line left with movement (IDMovimiento). Lines of
    ''' articles without stock management are marked so; a line whose article is not in its warehouse
    ''' stays pending with its error. Returns how each line ended.
    ''' </summary>
    <Task()> Public Shared Function ActualizarStocks(ByVal data As DatosActualizarStock, ByVal services As ServiceProvider) As StockUpdateData()
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDOT", data.IDOT))
        f.Add(New NumberFilterItem("Tipo", enumOTTipoLineasControl.Material))
        If data.DrLinea > 0 Then f.Add(New NumberFilterItem("IDMntoOTControl", data.DrLinea))
        Dim dtLineas As DataTable = New MntoOTControlLinea().Filter(f)

        Dim resultados As New List(Of StockUpdateData)
        For Each dr As DataRow In dtLineas.Rows
            If Nz(dr("EstadoStock"), enumavlEstadoStock.avlNoActualizado) <> enumavlEstadoStock.avlNoActualizado Then Continue For
            resultados.Add(MovimientoSalida(dr, services))
        Next
        BusinessHelper.UpdateTable(dtLineas)
        Return resultados.ToArray()
    End Function

    <Serializable()> Public Class DatosCorregirMovimiento
        Public DrLinea As DataRow
        ''' <summary>The line is being deleted: its movement is undone.</summary>
        Public Delete As Boolean
    End Class

    ''' <summary>
    ''' Brings a material line's stock movement in line with the line. A deleted line gives its
    ''' quantity back to the warehouse and its movement goes; a line whose article, warehouse or
    ''' quantity changed gives back the old movement and takes the new one out. Returns how it ended;
    ''' Nothing when there was nothing to correct. The line (DrLinea) is left with its new stock
    ''' state; saving it is the caller's.
    ''' </summary>
    <Task()> Public Shared Function CorregirMovimiento(ByVal data As DatosCorregirMovimiento, ByVal services As ServiceProvider) As StockUpdateData
        Dim linea As BusinessData = ValoresLinea(data.DrLinea)
        If Length(linea("IDMovimiento")) = 0 Then Return Nothing
        Dim dtMov As DataTable = New HistoricoMovimiento().SelOnPrimaryKey(linea("IDMovimiento"))
        If dtMov Is Nothing OrElse dtMov.Rows.Count = 0 Then Return Nothing
        Dim drMov As DataRow = dtMov.Rows(0)

        Dim r As New StockUpdateData
        r.IDArticulo = linea("IDArticulo") & String.Empty
        r.IDAlmacen = linea("IDAlmacen") & String.Empty
        r.Cantidad = Nz(linea("QConsumida"), 0)
        r.IDLineaOrigen = Nz(linea("IDMntoOTControl"), 0)
        r.IDLineaMovimiento = drMov("IDLineaMovimiento")

        If Not data.Delete AndAlso AreEquals(drMov("IDArticulo"), r.IDArticulo) AndAlso AreEquals(drMov("IDAlmacen"), r.IDAlmacen) _
           AndAlso -Nz(drMov("Cantidad"), 0) = r.Cantidad Then
            Return Nothing
        End If

        If Not data.Delete Then
            ' The new movement is checked before the old one is given back, so a failure leaves both as they were.
            Dim dtNuevo As DataTable = New ArticuloAlmacen().SelOnPrimaryKey(r.IDArticulo, r.IDAlmacen)
            If dtNuevo Is Nothing OrElse dtNuevo.Rows.Count = 0 Then
                r.Estado = EstadoStock.Error
                r.Detalle = String.Format("El artículo {0} no está en el almacén {1}.", r.IDArticulo, r.IDAlmacen)
                Return r
            End If
        End If

        MoverStockAlmacen(drMov("IDArticulo") & String.Empty, drMov("IDAlmacen") & String.Empty, -Nz(drMov("Cantidad"), 0))
        If data.Delete Then
            drMov.Delete()
            BusinessHelper.UpdateTable(dtMov)
            If data.DrLinea.RowState <> DataRowState.Deleted AndAlso data.DrLinea.RowState <> DataRowState.Detached Then
                data.DrLinea("EstadoStock") = enumavlEstadoStock.avlNoActualizado
                data.DrLinea("IDMovimiento") = DBNull.Value
            End If
        Else
            MoverStockAlmacen(r.IDArticulo, r.IDAlmacen, -r.Cantidad)
            drMov("IDArticulo") = r.IDArticulo
            drMov("IDAlmacen") = r.IDAlmacen
            drMov("Cantidad") = -r.Cantidad
            drMov("PrecioA") = Nz(linea("PrecioMatA"), 0)
            If Length(linea("Fecha")) > 0 Then drMov("FechaDocumento") = linea("Fecha")
            BusinessHelper.UpdateTable(dtMov)
        End If
        r.Estado = EstadoStock.ConMovimiento
        Return r
    End Function

    ''' <summary>The output of a pending material line: see ActualizarStocks. The line's state is set, not saved.</summary>
    Private Shared Function MovimientoSalida(ByVal dr As DataRow, ByVal services As ServiceProvider) As StockUpdateData
        Dim r As New StockUpdateData
        r.IDArticulo = dr("IDArticulo") & String.Empty
        r.IDAlmacen = dr("IDAlmacen") & String.Empty
        r.Cantidad = Nz(dr("QConsumida"), 0)
        r.IDLineaOrigen = dr("IDMntoOTControl")

        If Not GestionaStock(r.IDArticulo) Then
            dr("EstadoStock") = enumavlEstadoStock.avlSinGestion
            r.Estado = EstadoStock.NoGestionadoStock
            Return r
        End If
        Dim dtAA As DataTable = Nothing
        If Length(r.IDAlmacen) > 0 Then dtAA = New ArticuloAlmacen().SelOnPrimaryKey(r.IDArticulo, r.IDAlmacen)
        If dtAA Is Nothing OrElse dtAA.Rows.Count = 0 Then
            r.Estado = EstadoStock.Error
            r.Detalle = String.Format("El artículo {0} no está en el almacén {1}.", r.IDArticulo, r.IDAlmacen)
            Return r
        End If

        MoverStockAlmacen(r.IDArticulo, r.IDAlmacen, -r.Cantidad)
        Dim mov As New HistoricoMovimiento
        Dim dtMov As DataTable = mov.AddNew
        Dim drMov As DataRow = dtMov.NewRow
        drMov("IDLineaMovimiento") = AdminData.GetAutoNumeric
        drMov("IDArticulo") = r.IDArticulo
        drMov("IDAlmacen") = r.IDAlmacen
        drMov("FechaDocumento") = IIf(Length(dr("Fecha")) > 0, dr("Fecha"), Today)
        drMov("IDTipoMovimiento") = enumTipoMovimiento.tmSalContraActivos
        drMov("Cantidad") = -r.Cantidad
        drMov("PrecioA") = Nz(dr("PrecioMatA"), 0)
        Dim dtOT As DataTable = New MntoOT().SelOnPrimaryKey(dr("IDOT"))
        If Not dtOT Is Nothing AndAlso dtOT.Rows.Count > 0 Then drMov("Documento") = dtOT.Rows(0)("NROT")
        dtMov.Rows.Add(drMov)
        BusinessHelper.UpdateTable(dtMov)

        dr("EstadoStock") = enumavlEstadoStock.avlActualizado
        dr("IDMovimiento") = drMov("IDLineaMovimiento")
        r.IDLineaMovimiento = drMov("IDLineaMovimiento")
        r.Estado = EstadoStock.ConMovimiento
        Return r
    End Function

    ''' <summary>Whether the article's type keeps stock (TipoArticulo.GestionStock); an article of no known type does.</summary>
    Private Shared Function GestionaStock(ByVal IDArticulo As String) As Boolean
        Dim dtArt As DataTable = New Articulo().SelOnPrimaryKey(IDArticulo)
        If dtArt Is Nothing OrElse dtArt.Rows.Count = 0 OrElse Length(dtArt.Rows(0)("IDTipo")) = 0 Then Return True
        Dim dtTipo As DataTable = New TipoArticulo().SelOnPrimaryKey(dtArt.Rows(0)("IDTipo"))
        If dtTipo Is Nothing OrElse dtTipo.Rows.Count = 0 Then Return True
        Return CBool(Nz(dtTipo.Rows(0)("GestionStock"), True))
    End Function

    ''' <summary>Adds the quantity (below 0 to take out) to the physical stock of the article in the warehouse.</summary>
    Private Shared Sub MoverStockAlmacen(ByVal IDArticulo As String, ByVal IDAlmacen As String, ByVal Cantidad As Double)
        Dim dtAA As DataTable = New ArticuloAlmacen().SelOnPrimaryKey(IDArticulo, IDAlmacen)
        If dtAA Is Nothing OrElse dtAA.Rows.Count = 0 Then Exit Sub
        dtAA.Rows(0)("StockFisico") = Nz(dtAA.Rows(0)("StockFisico"), 0) + Cantidad
        BusinessHelper.UpdateTable(dtAA)
    End Sub

#End Region

End Class
