''' <summary>
''' The save chain of a rental (a project whose TipoMnto is rental, DocumentoAlquiler; see
''' PrcActualizarAlquiler): the values of its header and lines, and what follows the save: its
''' calendar, its print list when its client changes, the order of its tariffs, the posting of its
''' deposits, the state of the assets (serial numbers) its material lines hold, and the state of the
''' assets those lines let go.
''' </summary>
Public Class ProcesoAlquiler

#Region " Asignar valores "

    ''' <summary>
    ''' The values of a rental before it is saved: the header (id, number, class, currency, changes)
    ''' first, then its jobs, material, billing, job operators and operators, as a project's; its
    ''' own lines (tariffs, representatives, print list, material incidents) take its IDObra. A new
    ''' rental, or one whose client changes, takes its client's print list after the save; new or
    ''' reordered tariffs are renumbered after it.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValores(ByVal doc As DocumentoAlquiler, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DocumentoCabeceraObra)(AddressOf ProcesoObra.AsignarValoresObraCabecera, doc, services)
        ProcessServer.ExecuteTask(Of DocumentoObraAlquiler)(AddressOf ProcesoObra.AsignarValoresObraTrabajo, doc, services)
        ProcessServer.ExecuteTask(Of DocumentoObraAlquiler)(AddressOf ProcesoObra.AsignarValoresObraMaterial, doc, services)
        ProcessServer.ExecuteTask(Of DocumentoObraAlquiler)(AddressOf ProcesoObra.AsignarValoresObraTrabajoFacturacion, doc, services)
        ProcessServer.ExecuteTask(Of DocumentoObraAlquiler)(AddressOf ProcesoObra.AsignarValoresObraTrabajoOperario, doc, services)
        ProcessServer.ExecuteTask(Of DocumentoObraAlquiler)(AddressOf ProcesoObra.AsignarValoresObraOperario, doc, services)

        Dim IDObra As Object = doc.HeaderRow("IDObra")
        For Each dt As DataTable In New DataTable() {doc.dtObraTarifaAlquiler, doc.dtObraRepresentante, doc.dtObraDocumImprimir, doc.dtObraMaterialIncidenciasAlq}
            If dt Is Nothing Then Continue For
            For Each dr As DataRow In dt.Rows
                If dr.RowState = DataRowState.Added AndAlso Length(dr("IDObra")) = 0 Then dr("IDObra") = IDObra
            Next
        Next

        If doc.HeaderRow.RowState = DataRowState.Added Then
            doc.CambioDocumImprimir = Length(doc.HeaderRow("IDCliente")) > 0
        ElseIf doc.HeaderRow.RowState = DataRowState.Modified Then
            doc.CambioDocumImprimir = (doc.HeaderRow("IDCliente") & String.Empty) <> (doc.HeaderRow("IDCliente", DataRowVersion.Original) & String.Empty)
        End If

        If Not doc.dtObraTarifaAlquiler Is Nothing Then
            For Each dr As DataRow In doc.dtObraTarifaAlquiler.Rows
                If dr.RowState = DataRowState.Added Then
                    doc.RecalcularOrdenTarifasAlquiler = True
                ElseIf dr.RowState = DataRowState.Modified AndAlso Nz(dr("Orden"), 0) <> Nz(dr("Orden", DataRowVersion.Original), 0) Then
                    doc.RecalcularOrdenTarifasAlquiler = True
                End If
            Next
        End If

        doc.IDOperarioUsuario = ProcessServer.ExecuteTask(Of Object, String)(AddressOf Operario.ObtenerIDOperarioUsuario, Nothing, services)
    End Sub

#End Region

#Region " Calendario "

    ''' <summary>
    ''' A rental that follows another project's calendar (IDObraCalendario) takes that calendar's
    ''' non-working days between its start and end when it is new, or when its calendar or dates
    ''' change (CalendarioObra.ActualizarCalendario).
    ''' </summary>
    <Task()> Public Shared Sub TratarCalendarioAlquiler(ByVal doc As DocumentoAlquiler, ByVal services As ServiceProvider)
        Dim cab As DataRow = doc.HeaderRow
        If Length(cab("IDObraCalendario")) = 0 OrElse Length(cab("FechaInicio")) = 0 OrElse Length(cab("FechaFin")) = 0 Then Exit Sub

        Dim cambio As Boolean = True
        If cab.HasVersion(DataRowVersion.Original) Then
            cambio = (cab("IDObraCalendario") & String.Empty) <> (cab("IDObraCalendario", DataRowVersion.Original) & String.Empty) _
                     OrElse (cab("FechaInicio") & String.Empty) <> (cab("FechaInicio", DataRowVersion.Original) & String.Empty) _
                     OrElse (cab("FechaFin") & String.Empty) <> (cab("FechaFin", DataRowVersion.Original) & String.Empty)
        End If
        If Not cambio Then Exit Sub

        Dim datos As New CalendarioObra.dataActualizarCalendario(cab("IDObraCalendario"), cab("IDObra"), cab("FechaInicio"), cab("FechaFin"))
        ProcessServer.ExecuteTask(Of CalendarioObra.dataActualizarCalendario)(AddressOf CalendarioObra.ActualizarCalendario, datos, services)
    End Sub

#End Region

#Region " Documentos a imprimir "

    ''' <summary>
    ''' When the rental is new or its client changed, its print list (tbObraDocumImprimir) becomes
    ''' its client's (tbClienteDocumImprimir): the documents and copies the client asks for.
    ''' </summary>
    <Task()> Public Shared Sub TratarCambioDocumento(ByVal doc As DocumentoAlquiler, ByVal services As ServiceProvider)
        If Not doc.CambioDocumImprimir Then Exit Sub
        Dim IDObra As Integer = doc.HeaderRow("IDObra")

        Dim oObraDoc As New ObraDocumImprimir
        Dim dtActual As DataTable = oObraDoc.Filter(New NumberFilterItem("IDObra", IDObra))
        For Each dr As DataRow In dtActual.Rows
            dr.Delete()
        Next
        BusinessHelper.UpdateTable(dtActual)

        Dim dtCliente As DataTable = New ClienteDocumImprimir().Filter(New StringFilterItem("IDCliente", doc.HeaderRow("IDCliente")))
        If dtCliente.Rows.Count = 0 Then Exit Sub
        Dim dtNuevo As DataTable = oObraDoc.AddNew
        For Each drCli As DataRow In dtCliente.Rows
            Dim dr As DataRow = dtNuevo.NewRow
            For Each dc As DataColumn In dtNuevo.Columns
                If dtCliente.Columns.Contains(dc.ColumnName) Then dr(dc.ColumnName) = drCli(dc.ColumnName)
            Next
            dr("IDObraDocum") = AdminData.GetAutoNumeric
            dr("IDObra") = IDObra
            dtNuevo.Rows.Add(dr)
        Next
        BusinessHelper.UpdateTable(dtNuevo)
    End Sub

#End Region

#Region " Tarifas de alquiler "

    ''' <summary>
    ''' After new or reordered tariff lines are saved, the rental's tariffs (lines of kind Tarifa)
    ''' are numbered 1, 2, 3... in their order, so that CalculoTarifaAlquiler tries them in turn.
    ''' </summary>
    <Task()> Public Shared Sub OrdenarTarifaAlquiler(ByVal doc As DocumentoAlquiler, ByVal services As ServiceProvider)
        If Not doc.RecalcularOrdenTarifasAlquiler Then Exit Sub
        ProcessServer.ExecuteTask(Of Integer)(AddressOf NumerarTarifas, doc.HeaderRow("IDObra"), services)
    End Sub

    ''' <summary>
    ''' When a tariff line with an order is deleted, the tariffs that came after it move up one
    ''' place, so the order keeps no gap.
    ''' </summary>
    <Task()> Public Shared Sub ReordenarTarifa(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim ordenBorrado As Integer = Nz(data("Orden", DataRowVersion.Original), 0)
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDObra", data("IDObra")))
        f.Add(New NumberFilterItem("Tipo", CInt(BusinessEnum.otaTipo.Tarifa)))
        f.Add(New NumberFilterItem("Orden", FilterOperator.GreaterThan, ordenBorrado))
        f.Add(New NumberFilterItem("IDObraTarifaAlquiler", FilterOperator.NotEqual, data("IDObraTarifaAlquiler")))
        Dim dt As DataTable = New ObraTarifaAlquiler().Filter(f)
        For Each dr As DataRow In dt.Rows
            dr("Orden") = Nz(dr("Orden"), 0) - 1
        Next
        BusinessHelper.UpdateTable(dt)
    End Sub

    ''' <summary>The rental's tariffs numbered 1, 2, 3... by their current order (and then by when they were made).</summary>
    <Task()> Public Shared Sub NumerarTarifas(ByVal IDObra As Integer, ByVal services As ServiceProvider)
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDObra", IDObra))
        f.Add(New NumberFilterItem("Tipo", CInt(BusinessEnum.otaTipo.Tarifa)))
        Dim dt As DataTable = New ObraTarifaAlquiler().Filter(f, "Orden, IDObraTarifaAlquiler")
        Dim orden As Integer = 0
        For Each dr As DataRow In dt.Rows
            orden += 1
            If Nz(dr("Orden"), 0) <> orden Then dr("Orden") = orden
        Next
        BusinessHelper.UpdateTable(dt)
    End Sub

#End Region

#Region " Fianzas "

    ''' <summary>
    ''' The deposits entered on the rental's jobs in this save (a deposit above 0 not yet posted) are
    ''' posted (FianzaAlquiler.ContabilizacionFianza) when the company keeps accounts.
    ''' </summary>
    <Task()> Public Shared Sub ContabilizacionFianza(ByVal doc As DocumentoAlquiler, ByVal services As ServiceProvider)
        If doc.dtTrabajos Is Nothing Then Exit Sub
        If Not services.GetService(Of ParametroContabilidad)().Contabilidad Then Exit Sub
        Dim dtFianzas As DataTable = doc.dtTrabajos.Clone
        For Each dr As DataRow In doc.dtTrabajos.Rows
            If dr.RowState = DataRowState.Deleted Then Continue For
            If Nz(dr("Fianza"), 0) > 0 AndAlso Not Nz(dr("FianzaContabilizada"), False) Then dtFianzas.ImportRow(dr)
        Next
        If dtFianzas.Rows.Count > 0 Then
            ProcessServer.ExecuteTask(Of DataTable)(AddressOf FianzaAlquiler.ContabilizacionFianza, dtFianzas, services)
        End If
    End Sub

#End Region

#Region " Estado de los activos "

    ''' <summary>A rental material line whose asset (Lote) changes state, and whether the line is being deleted.</summary>
    <Serializable()> Public Class dataEstadoActivo
        Public Row As DataRow
        Public Borrado As Boolean
        Public IDOperario As String

        Public Sub New(ByVal Row As DataRow, ByVal Borrado As Boolean)
            Me.Row = Row
            Me.Borrado = Borrado
        End Sub
    End Class

    ''' <summary>
    ''' The assets (serial numbers, the Lote of the material lines) that the rental's new or changed
    ''' material lines hold are at work on the rental: they take the working state (parameter
    ''' ESTACTTRAB) and their history records it.
    ''' </summary>
    <Task()> Public Shared Sub GestionNumeroDeSerie(ByVal doc As DocumentoAlquiler, ByVal services As ServiceProvider)
        If doc.dtMateriales Is Nothing Then Exit Sub
        Dim IDEstado As String = ProcessServer.ExecuteTask(Of Object, String)(AddressOf Activo.EstadoTrabajando, Nothing, services)
        If Length(IDEstado) = 0 Then Exit Sub
        For Each dr As DataRow In doc.dtMateriales.Rows
            If dr.RowState = DataRowState.Deleted OrElse Length(dr("Lote")) = 0 Then Continue For
            Dim nuevo As Boolean = Not dr.HasVersion(DataRowVersion.Original) OrElse (dr("Lote") & String.Empty) <> (dr("Lote", DataRowVersion.Original) & String.Empty)
            If Not nuevo Then Continue For
            ProcessServer.ExecuteTask(Of dataCambioEstadoActivo)(AddressOf CambiarEstadoActivo, _
                New dataCambioEstadoActivo(dr("Lote"), IDEstado, doc.IDOperarioUsuario, "Alquiler: " & doc.HeaderRow("NObra")), services)
        Next
    End Sub

    ''' <summary>
    ''' The assets the rental's material lines let go in this save (a line whose Lote changed gives
    ''' up its former asset) go back to the available state.
    ''' </summary>
    <Task()> Public Shared Sub RestaurarEstadoActivo(ByVal doc As DocumentoAlquiler, ByVal services As ServiceProvider)
        If doc.dtMateriales Is Nothing Then Exit Sub
        For Each dr As DataRow In doc.dtMateriales.Rows
            If dr.RowState <> DataRowState.Modified Then Continue For
            If Length(dr("Lote", DataRowVersion.Original)) = 0 Then Continue For
            If (dr("Lote") & String.Empty) = (dr("Lote", DataRowVersion.Original) & String.Empty) Then Continue For
            Dim datos As New dataEstadoActivo(dr, False)
            datos.IDOperario = doc.IDOperarioUsuario
            ProcessServer.ExecuteTask(Of dataEstadoActivo)(AddressOf RestaurarEstadoActivoLineaMaterial, datos, services)
        Next
    End Sub

    ''' <summary>
    ''' The asset a rental material line held (its Lote as it was stored) goes back to the available
    ''' state (parameter ESTACTDISP), recorded in its history, when the line is deleted or takes
    ''' another asset. Without an available state set, the asset keeps its state.
    ''' </summary>
    <Task()> Public Shared Sub RestaurarEstadoActivoLineaMaterial(ByVal data As dataEstadoActivo, ByVal services As ServiceProvider)
        Dim lote As Object = data.Row("Lote", DataRowVersion.Original)
        If Length(lote) = 0 Then Exit Sub
        Dim IDEstado As String = New Parametro().Texto("ESTACTDISP")
        If Length(IDEstado) = 0 Then Exit Sub
        Dim texto As String = IIf(data.Borrado, "Línea de alquiler borrada", "Línea de alquiler cambiada") & ": " & data.Row("IDObra", DataRowVersion.Original)
        ProcessServer.ExecuteTask(Of dataCambioEstadoActivo)(AddressOf CambiarEstadoActivo, New dataCambioEstadoActivo(lote, IDEstado, data.IDOperario, texto), services)
    End Sub

    ''' <summary>An asset that takes a state, who changes it and why.</summary>
    <Serializable()> Public Class dataCambioEstadoActivo
        Public IDActivo As String
        Public IDEstadoActivo As String
        Public IDOperario As String
        Public Texto As String

        Public Sub New(ByVal IDActivo As String, ByVal IDEstadoActivo As String, ByVal IDOperario As String, ByVal Texto As String)
            Me.IDActivo = IDActivo
            Me.IDEstadoActivo = IDEstadoActivo
            Me.IDOperario = IDOperario
            Me.Texto = Texto
        End Sub
    End Class

    ''' <summary>Gives an asset a state and records it in the asset's history; an asset not in the master is left alone.</summary>
    <Task()> Public Shared Sub CambiarEstadoActivo(ByVal data As dataCambioEstadoActivo, ByVal services As ServiceProvider)
        Dim oActivo As New Activo
        Dim dt As DataTable = oActivo.SelOnPrimaryKey(data.IDActivo)
        If dt.Rows.Count = 0 Then Exit Sub
        If (dt.Rows(0)("IDEstadoActivo") & String.Empty) = data.IDEstadoActivo Then Exit Sub
        dt.Rows(0)("IDEstadoActivo") = data.IDEstadoActivo
        BusinessHelper.UpdateTable(dt)
        Dim hist As New HistoricoEstadoActivo.dataEstadoActivoRetorno(data.IDActivo, data.IDEstadoActivo, Date.Today, data.IDOperario, data.Texto)
        ProcessServer.ExecuteTask(Of HistoricoEstadoActivo.dataEstadoActivoRetorno)(AddressOf HistoricoEstadoActivo.NuevoEstadoActivoHistorico, hist, services)
    End Sub

#End Region

End Class
