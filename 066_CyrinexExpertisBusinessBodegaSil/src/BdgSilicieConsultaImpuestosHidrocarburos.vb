' Builds a query request for hydrocarbon tax entries (Asiento records) from a DataConsultaAsientos
' criteria object, and turns the reply into DataTable rows or LogProcess errors. Separate tasks
' assemble the request header and body. The body's filter is made of optional sub-groups, and each
' is left as Nothing when none of its input fields is filled. Every step is a shared task run
' through ProcessServer.ExecuteTask with the same data and services, so nothing is kept between
' calls. Reply handling first stores the reply file name on the matching control row, then
' branches on whether the reply is a result or an error message.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General
Public Class BdgSilicieConsultaImpuestosHidrocarburos

#Region "Preparar mensaje"

    ''' <summary>
    ''' Entry point for building the request. The header is built before Id is set, because Id is
    ''' copied from the header's identifier; the body is built separately from the same criteria.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeConsultaImpuestosHidrocarburos(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As ImpuestosHidrocarburosConsulta.IESH2V1Ent
        Dim Mensaje As New ImpuestosHidrocarburosConsulta.IESH2V1Ent
        Mensaje.Cabecera = ProcessServer.ExecuteTask(Of DataConsultaAsientos, ImpuestosHidrocarburosConsulta.CabeceraMensajeType)(AddressOf GetCabeceraMensaje, data, services)
        ' Keeps the message Id equal to the header identifier, so both carry the same new GUID;
        ' this assignment must come after the header is built.
        Mensaje.Id = Mensaje.Cabecera.IdentificadorMensaje
        Mensaje.Cuerpo = ProcessServer.ExecuteTask(Of DataConsultaAsientos, ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPe)(AddressOf GetCuerpoMensaje, data, services)
        Return Mensaje
    End Function

    ''' <summary>
    ''' Identifies the establishment from Caees and Nifees on the criteria. These are copied without
    ''' the Length checks used for the filter fields, so whatever values they hold pass straight
    ''' into the header.
    ''' </summary>
    <Task()> Public Shared Function GetCabeceraMensaje(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As ImpuestosHidrocarburosConsulta.CabeceraMensajeType
        Dim CabeceraMensaje As ImpuestosHidrocarburosConsulta.CabeceraMensajeType
        Dim DatosEstablecimiento As New ImpuestosHidrocarburosConsulta.DatosEstablecimientoType
        DatosEstablecimiento.SYNOLOREs = data.Caees
        DatosEstablecimiento.NIFEs = data.Nifees

        CabeceraMensaje = New ImpuestosHidrocarburosConsulta.CabeceraMensajeType
        ' A fresh GUID per call means two requests built from identical criteria still carry
        ' different identifiers.
        CabeceraMensaje.IdentificadorMensaje = Guid.NewGuid().ToString()
        CabeceraMensaje.DatosEstablecimiento = DatosEstablecimiento

        Return CabeceraMensaje
    End Function

    ''' <summary>
    ''' The body always contains both a pagination key and a filter object, even when every filter
    ''' sub-group comes back as Nothing.
    ''' </summary>
    <Task()> Public Shared Function GetCuerpoMensaje(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPe
        Dim CuerpoMensaje As New ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPe
        CuerpoMensaje.ClavePaginacion = ProcessServer.ExecuteTask(Of DataConsultaAsientos, ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPeClavePaginacion)(AddressOf GetClavePaginacion, data, services)
        CuerpoMensaje.Filtro = ProcessServer.ExecuteTask(Of DataConsultaAsientos, ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPeFiltro)(AddressOf GetFiltro, data, services)
        Return CuerpoMensaje
    End Function

    <Task()> Public Shared Function GetClavePaginacion(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPeClavePaginacion
        Dim clavePag As New ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPeClavePaginacion
        ' Always requests page 1; data is not consulted here, so the criteria cannot select a
        ' later page through this task.
        clavePag.Pagina = 1
        Return clavePag
    End Function

    ''' <summary>
    ''' Filtro itself is always created. Each of its five sub-groups is filled by a separate task
    ''' and may be Nothing, which leaves that part of the filter unset in the request.
    ''' </summary>
    <Task()> Public Shared Function GetFiltro(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPeFiltro
        Dim Filtro As ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPeFiltro = Nothing
        Filtro = New ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPeFiltro
        Filtro.DatosProductoConsulta = ProcessServer.ExecuteTask(Of DataConsultaAsientos, ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPeFiltroDatosProductoConsulta)(AddressOf GetDatosProductoConsulta, data, services)
        Filtro.DatosMovimiento = ProcessServer.ExecuteTask(Of DataConsultaAsientos, ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPeFiltroDatosMovimiento)(AddressOf GetDatosMovimiento, data, services)
        Filtro.DatosJustificante = ProcessServer.ExecuteTask(Of DataConsultaAsientos, ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPeFiltroDatosJustificante)(AddressOf GetDatosJustificante, data, services)
        Filtro.DatosIdentificativosAsiento = ProcessServer.ExecuteTask(Of DataConsultaAsientos, ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPeFiltroDatosIdentificativosAsiento)(AddressOf GetDatosIdentificativosAsiento, data, services)
        Filtro.FiltroFecha = ProcessServer.ExecuteTask(Of DataConsultaAsientos, ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPeFiltroFiltroFecha)(AddressOf GetFiltroFecha, data, services)
        Return Filtro
    End Function

    <Task()> Public Shared Function GetDatosProductoConsulta(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPeFiltroDatosProductoConsulta
        Dim res As ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPeFiltroDatosProductoConsulta = Nothing
        ' The group is created only if at least one of the five product fields has a non-zero
        ' Length, and inside it each field is copied only when set, so unset fields keep their
        ' default. Example: with only CodigoNC filled, the group carries CodigoNC and nothing
        ' else; with none filled, Nothing is returned and the filter has no product group.
        If Length(data.Epigrafe) <> 0 OrElse Length(data.CodigoEpigrafe) <> 0 OrElse Length(data.Clave) <> 0 OrElse Length(data.CodigoNC) <> 0 OrElse Length(data.RefProducto) <> 0 Then
            res = New ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPeFiltroDatosProductoConsulta
            If Length(data.Epigrafe) <> 0 Then res.EpigrafeFiscal = data.Epigrafe
            If Length(data.CodigoEpigrafe) <> 0 Then res.CodigoEpigrafe = data.CodigoEpigrafe
            If Length(data.Clave) <> 0 Then res.Clave = data.Clave
            If Length(data.CodigoNC) <> 0 Then res.CodigoNC = data.CodigoNC
            If Length(data.RefProducto) <> 0 Then res.RefProducto = data.RefProducto
        End If
        Return res
    End Function

    <Task()> Public Shared Function GetDatosMovimiento(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPeFiltroDatosMovimiento
        Dim datosMovimiento As ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPeFiltroDatosMovimiento = Nothing
        ' Returns Nothing when TipoMovimiento has zero Length, otherwise a group holding just that
        ' value.
        If Length(data.TipoMovimiento) <> 0 Then
            datosMovimiento = New ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPeFiltroDatosMovimiento
            datosMovimiento.TipoMovimiento = data.TipoMovimiento
        End If
        Return datosMovimiento
    End Function

    <Task()> Public Shared Function GetDatosJustificante(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPeFiltroDatosJustificante
        Dim datosJustificante As ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPeFiltroDatosJustificante = Nothing
        ' Same rule as the movement group: the group exists only when NumJustificante has a
        ' non-zero Length.
        If Length(data.NumJustificante) <> 0 Then
            datosJustificante = New ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPeFiltroDatosJustificante
            datosJustificante.NumJustificante = data.NumJustificante
        End If
        Return datosJustificante
    End Function

    <Task()> Public Shared Function GetDatosIdentificativosAsiento(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPeFiltroDatosIdentificativosAsiento
        Dim datosAsiento As ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPeFiltroDatosIdentificativosAsiento = Nothing
        ' Same pattern as the product group over three identification fields: the group is created
        ' when any of them is set, and each field is copied only when set.
        If Length(data.NumeroAsiento) <> 0 OrElse Length(data.NumReferenciaInterno) <> 0 OrElse Length(data.TipoAsiento) <> 0 Then
            datosAsiento = New ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPeFiltroDatosIdentificativosAsiento
            If Length(data.NumeroAsiento) <> 0 Then datosAsiento.NumeroAsiento = data.NumeroAsiento
            If Length(data.NumReferenciaInterno) <> 0 Then datosAsiento.NumReferenciaInterno = data.NumReferenciaInterno
            If Length(data.TipoAsiento) <> 0 Then datosAsiento.TipoAsiento = data.TipoAsiento
        End If
        Return datosAsiento
    End Function

    <Task()> Public Shared Function GetFiltroFecha(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPeFiltroFiltroFecha
        Dim filtroFecha As ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPeFiltroFiltroFecha = Nothing
        ' The outer check spans all six dates, so the date container exists only if at least one
        ' bound is present; each nested range task repeats its own pair check. Example: with only
        ' FechaRegistroHasta set, the container holds a registration range with FecRegHasta alone,
        ' while the movement and presentation ranges are Nothing.
        If data.FechaMovimientoDesde.HasValue OrElse data.FechaMovimientoHasta.HasValue OrElse _
        data.FechaRegistroDesde.HasValue OrElse data.FechaRegistroHasta.HasValue OrElse _
        data.FechaPresentacionDesde.HasValue OrElse data.FechaPresentacionHasta.HasValue Then

            filtroFecha = New ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPeFiltroFiltroFecha

            filtroFecha.FechaMovimiento = ProcessServer.ExecuteTask(Of DataConsultaAsientos, ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPeFiltroFiltroFechaFechaMovimiento)(AddressOf GetFiltroFechaMovimiento, data, services)
            filtroFecha.FechaRegistroContable = ProcessServer.ExecuteTask(Of DataConsultaAsientos, ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPeFiltroFiltroFechaFechaRegistroContable)(AddressOf GetFiltroFechaRegistroContable, data, services)
            filtroFecha.FechaPresentacion = ProcessServer.ExecuteTask(Of DataConsultaAsientos, ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPeFiltroFiltroFechaFechaPresentacion)(AddressOf GetFiltroFechaPresentacion, data, services)
        End If
        Return filtroFecha
    End Function

    <Task()> Public Shared Function GetFiltroFechaMovimiento(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPeFiltroFiltroFechaFechaMovimiento
        Dim filtroFechaMovimiento As ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPeFiltroFiltroFechaFechaMovimiento = Nothing

        ' Each side of the range is optional, so a filter with only a lower or only an upper bound
        ' is possible.
        If data.FechaMovimientoDesde.HasValue OrElse data.FechaMovimientoHasta.HasValue Then
            filtroFechaMovimiento = New ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPeFiltroFiltroFechaFechaMovimiento

            ' Formatting to yyyy-MM-dd and converting back to Date drops the time of day, so a
            ' value at 14:30 becomes midnight of the same day before it is sent.
            If data.FechaMovimientoDesde.HasValue Then filtroFechaMovimiento.FecMovDesde = CType(Format(data.FechaMovimientoDesde, "yyyy-MM-dd"), Date)
            If data.FechaMovimientoHasta.HasValue Then filtroFechaMovimiento.FecMovHasta = CType(Format(data.FechaMovimientoHasta, "yyyy-MM-dd"), Date)
        End If

        Return filtroFechaMovimiento

    End Function

    <Task()> Public Shared Function GetFiltroFechaRegistroContable(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPeFiltroFiltroFechaFechaRegistroContable
        Dim filtroFechaRegistro As ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPeFiltroFiltroFechaFechaRegistroContable = Nothing

        ' Registration-date range, with the same optional lower and upper bounds and the same
        ' time-of-day truncation as the movement range.
        If data.FechaRegistroDesde.HasValue OrElse data.FechaRegistroHasta.HasValue Then
            filtroFechaRegistro = New ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPeFiltroFiltroFechaFechaRegistroContable

            If data.FechaRegistroDesde.HasValue Then filtroFechaRegistro.FecRegDesde = CType(Format(data.FechaRegistroDesde, "yyyy-MM-dd"), Date)
            If data.FechaRegistroHasta.HasValue Then filtroFechaRegistro.FecRegHasta = CType(Format(data.FechaRegistroHasta, "yyyy-MM-dd"), Date)
        End If

        Return filtroFechaRegistro

    End Function

    <Task()> Public Shared Function GetFiltroFechaPresentacion(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPeFiltroFiltroFechaFechaPresentacion
        Dim filtroFechaPresentacion As ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPeFiltroFiltroFechaFechaPresentacion = Nothing

        ' Presentation-date range, built the same way as the other two ranges.
        If data.FechaPresentacionDesde.HasValue OrElse data.FechaPresentacionHasta.HasValue Then
            filtroFechaPresentacion = New ImpuestosHidrocarburosConsulta.CuerpoConsultaTyPeFiltroFiltroFechaFechaPresentacion

            If data.FechaPresentacionDesde.HasValue Then filtroFechaPresentacion.FecPresDesde = CType(Format(data.FechaPresentacionDesde, "yyyy-MM-dd"), Date)
            If data.FechaPresentacionHasta.HasValue Then filtroFechaPresentacion.FecPresHasta = CType(Format(data.FechaPresentacionHasta, "yyyy-MM-dd"), Date)
        End If

        Return filtroFechaPresentacion

    End Function

#End Region

#Region "Tratar Respuesta"

    ''' <summary>
    ''' Processes the reply to a request; data carries the control record id, the reply file name
    ''' and the reply object. When the reply is Nothing, or of any type other than the two handled
    ''' below, DatosResultado and Log stay as the new DataConsultaResult creates them.
    ''' </summary>
    <Task()> Public Shared Function TratarRespuestaConsultaImpuestosHidrocarburos(ByVal data As DataTratarRespuesta, ByVal services As ServiceProvider) As DataConsultaResult
        Dim resultado As New DataConsultaResult
        ' Looks up the send-control row by its IDControlEnvio GUID.
        Dim dtControlEnvio As DataTable = New BdgSilicieControlEnvio().Filter(New GuidFilterItem("IDControlEnvio", data.IdControlEnvio), Nothing, Nothing)

        ' Only the first matching row gets the reply file name, and it is saved through
        ' BusinessHelper.UpdateTable before the reply is examined. With no matching row, nothing
        ' is stored and processing still continues.
        If dtControlEnvio.Rows.Count > 0 Then
            Dim prow As DataRow = dtControlEnvio.Rows(0)
            prow("FicheroRecibido") = data.NombreFicheroRespuesta
            BusinessHelper.UpdateTable(dtControlEnvio)
        End If

        If Not data.ResultadoEnvio Is Nothing Then
            ' A result message, whose Cuerpo.Asiento holds the entries that matched the filter.
            If TypeOf data.ResultadoEnvio Is ImpuestosHidrocarburosConsulta.IESH2V1Sal Then
                ' When Asiento is Nothing, no table is built and a single "no entries found"
                ' message is added to the log instead.
                If Not data.ResultadoEnvio.Cuerpo.Asiento Is Nothing Then
                    ' The column layout is created once and every entry becomes one row in it, so
                    ' every column name assigned below must exist in that layout.
                    resultado.DatosResultado = ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf GetEstructuraRespuestaConsultaImpuestosAlcohol, Nothing, services)
                    For Each rspAsinto As ImpuestosHidrocarburosConsulta.AsientoCompletoSH2TyPe In data.ResultadoEnvio.Cuerpo.Asiento
                        Dim prow As DataRow = resultado.DatosResultado.NewRow
                        ' Establishment and query-date values come from the reply header and are
                        ' repeated on every row.
                        prow("SYNOLOREs") = data.ResultadoEnvio.Cabecera.DatosEstablecimiento.SYNOLOREs
                        prow("NIFEs") = data.ResultadoEnvio.Cabecera.DatosEstablecimiento.NIFEs
                        prow("FechaConsulta") = data.ResultadoEnvio.Cabecera.FechaConsulta

                        ' Each optional block of the entry is checked for Nothing; the columns of
                        ' a missing block stay DBNull in the row.
                        If Not rspAsinto.DatosIdentificativosAsiento Is Nothing Then
                            prow("NumeroAsiento") = rspAsinto.DatosIdentificativosAsiento.NumeroAsiento
                            prow("NumReferenciaInterno") = rspAsinto.DatosIdentificativosAsiento.NumReferenciaInterno
                            prow("NumAsientoPrevio") = rspAsinto.DatosIdentificativosAsiento.NumAsientoPrevio
                            prow("TipoAsiento") = rspAsinto.DatosIdentificativosAsiento.TipoAsiento
                            prow("MotivoAnulacion") = rspAsinto.DatosIdentificativosAsiento.MotivoAnulacion
                        End If

                        If Not rspAsinto.DatosFecha Is Nothing Then
                            prow("FechaMovimiento") = rspAsinto.DatosFecha.FechaMovimiento
                            ' FechaRegistroContable is copied only when its Specified flag is set,
                            ' following the XML serialization pattern for optional values;
                            ' otherwise the cell stays DBNull instead of receiving the type's
                            ' default.
                            If rspAsinto.DatosFecha.FechaRegistroContableSpecified Then prow("FechaRegistroContable") = rspAsinto.DatosFecha.FechaRegistroContable
                        End If

                        If Not rspAsinto.DatosMovimiento Is Nothing Then
                            prow("TipoMovimiento") = rspAsinto.DatosMovimiento.TipoMovimiento
                            prow("DiferenciasDeMenos") = rspAsinto.DatosMovimiento.DiferenciasDeMenos
                            prow("Regimen") = rspAsinto.DatosMovimiento.Regimen
                        End If

                        If Not rspAsinto.DatosOpeTransformacion Is Nothing Then
                            prow("TipoOpTransformacion") = rspAsinto.DatosOpeTransformacion.TipoOpTransformacion
                            prow("NumOpTransformacion") = rspAsinto.DatosOpeTransformacion.NumOpTransformacion
                            prow("UniProcFracCodigo") = rspAsinto.DatosOpeTransformacion.UniProcFracCodigo
                            prow("UniProcFracDescripcion") = rspAsinto.DatosOpeTransformacion.UniProcFracDescripcion
                        End If

                        If Not rspAsinto.DatosJustificante Is Nothing Then
                            prow("TipoJustificante") = rspAsinto.DatosJustificante.TipoJustificante
                            prow("NumJustificante") = rspAsinto.DatosJustificante.NumJustificante
                        End If

                        If Not rspAsinto.DatosOrigenDestino Is Nothing Then
                            prow("OD_TipDocumentoIdent") = rspAsinto.DatosOrigenDestino.OD_TipDocumentoIdent
                            prow("OD_NUMDocumentoIdent") = rspAsinto.DatosOrigenDestino.OD_NUMDocumentoIdent
                            prow("OD_RazonSocial") = rspAsinto.DatosOrigenDestino.OD_RazonSocial
                            prow("OD_SYNOLOR_Seed") = rspAsinto.DatosOrigenDestino.OD_SYNOLOR_Seed
                        End If

                        If Not rspAsinto.DatosRepercusion Is Nothing Then
                            prow("REP_TipDocumentoIdent") = rspAsinto.DatosRepercusion.REP_TipDocumentoIdent
                            prow("REP_NUMDocumentoIdent") = rspAsinto.DatosRepercusion.REP_NUMDocumentoIdent
                            prow("REP_RazonSocial") = rspAsinto.DatosRepercusion.REP_RazonSocial
                        End If

                        If Not rspAsinto.DatosProducto Is Nothing Then
                            prow("EpigrafeFiscal") = rspAsinto.DatosProducto.EpigrafeFiscal
                            prow("CodigoEpigrafe") = rspAsinto.DatosProducto.CodigoEpigrafe
                            prow("CodigoNC") = rspAsinto.DatosProducto.CodigoNC
                            ' Densidad has the same Specified guard; its column is typed String,
                            ' so the number is stored as text.
                            If rspAsinto.DatosProducto.DensidadSpecified Then prow("Densidad") = rspAsinto.DatosProducto.Densidad
                            prow("DescripcionProducto") = rspAsinto.DatosProducto.DescripcionProducto
                            prow("RefProducto") = rspAsinto.DatosProducto.RefProducto
                            prow("UnidadMedida") = rspAsinto.DatosProducto.UnidadMedida
                            prow("Cantidad") = rspAsinto.DatosProducto.Cantidad

                            ' PoderCalorifico sits in a nested block that can be absent even when
                            ' the product block is present.
                            If Not rspAsinto.DatosProducto.DatosHidrocarburos Is Nothing Then
                                prow("PoderCalorifico") = rspAsinto.DatosProducto.DatosHidrocarburos.PoderCalorifico
                            End If
                        End If

                        If Not rspAsinto.DatosPresentacion Is Nothing Then
                            prow("FechaPresentacion") = rspAsinto.DatosPresentacion.FechaPresentacion
                            prow("CSV") = rspAsinto.DatosPresentacion.CSV
                        End If
                        ' Observaciones is outside every guarded block and is assigned for each
                        ' entry.
                        prow("Observaciones") = rspAsinto.Observaciones

                        ' Rows are added in the order in which the reply lists the entries.
                        resultado.DatosResultado.Rows.Add(prow)
                    Next
                Else
                    ' The log is created on first use, and the errors array grows by one each time
                    ' a message is appended.
                    If resultado.Log Is Nothing Then resultado.Log = New LogProcess
                    ' ReDim with the current Length as upper bound adds exactly one slot: with 2
                    ' errors the array becomes indices 0 to 2, and the new message goes into index
                    ' 2.
                    ReDim Preserve resultado.Log.Errors(resultado.Log.Errors.Length)
                    resultado.Log.Errors(resultado.Log.Errors.Length - 1) = New ClassErrors(Nothing, AdminData.GetMessageText("No se han recuperado asientos que cumplan los criterios de búsqueda."))
                End If
            ElseIf TypeOf data.ResultadoEnvio Is ImpuestosHidrocarburosConsulta.MensajeError Then
                ' An error message: every functional error in ContenidoErrores becomes one log
                ' entry carrying its code and reason, appended in reply order.
                For Each ErrorMsg As ImpuestosHidrocarburosConsulta.ErrorFuncionalTipo In CType(data.ResultadoEnvio, ImpuestosHidrocarburosConsulta.MensajeError).Cuerpo.ContenidoErrores
                    If resultado.Log Is Nothing Then resultado.Log = New LogProcess
                    ReDim Preserve resultado.Log.Errors(resultado.Log.Errors.Length)
                    resultado.Log.Errors(resultado.Log.Errors.Length - 1) = New ClassErrors(ErrorMsg.CodigoError, ErrorMsg.MotivoError)
                Next
            End If

        End If

        Return resultado
    End Function

    ''' <summary>
    ''' Defines the column layout used for result rows. Column names must match those assigned when
    ''' the reply is read, and the Date and Double columns need values convertible to those types.
    ''' </summary>
    <Task()> Public Shared Function GetEstructuraRespuestaConsultaImpuestosAlcohol(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("SYNOLOREs", GetType(String))
        dt.Columns.Add("NIFEs", GetType(String))
        dt.Columns.Add("FechaConsulta", GetType(Date))

        dt.Columns.Add("NumeroAsiento", GetType(String))
        dt.Columns.Add("NumReferenciaInterno", GetType(String))
        dt.Columns.Add("NumAsientoPrevio", GetType(String))
        dt.Columns.Add("TipoAsiento", GetType(String))
        dt.Columns.Add("MotivoAnulacion", GetType(String))

        dt.Columns.Add("FechaMovimiento", GetType(Date))
        dt.Columns.Add("FechaRegistroContable", GetType(Date))

        dt.Columns.Add("TipoMovimiento", GetType(String))
        dt.Columns.Add("DiferenciasDeMenos", GetType(String))
        dt.Columns.Add("Regimen", GetType(String))

        dt.Columns.Add("TipoOpTransformacion", GetType(String))
        dt.Columns.Add("NumOpTransformacion", GetType(String))
        dt.Columns.Add("UniProcFracCodigo", GetType(String))
        dt.Columns.Add("UniProcFracDescripcion", GetType(String))

        dt.Columns.Add("TipoJustificante", GetType(String))
        dt.Columns.Add("NumJustificante", GetType(String))

        dt.Columns.Add("OD_TipDocumentoIdent", GetType(String))
        dt.Columns.Add("OD_NUMDocumentoIdent", GetType(String))
        dt.Columns.Add("OD_RazonSocial", GetType(String))
        dt.Columns.Add("OD_SYNOLOR_Seed", GetType(String))

        dt.Columns.Add("REP_TipDocumentoIdent", GetType(String))
        dt.Columns.Add("REP_NUMDocumentoIdent", GetType(String))
        dt.Columns.Add("REP_RazonSocial", GetType(String))

        dt.Columns.Add("EpigrafeFiscal", GetType(String))
        dt.Columns.Add("CodigoEpigrafe", GetType(String))
        dt.Columns.Add("CodigoNC", GetType(String))
        dt.Columns.Add("Densidad", GetType(String))
        dt.Columns.Add("DescripcionProducto", GetType(String))
        dt.Columns.Add("RefProducto", GetType(String))
        dt.Columns.Add("UnidadMedida", GetType(String))
        ' Cantidad and PoderCalorifico are Double columns, unlike Densidad, which is kept as
        ' String.
        dt.Columns.Add("Cantidad", GetType(Double))
        dt.Columns.Add("PoderCalorifico", GetType(Double))
        dt.Columns.Add("Observaciones", GetType(String))

        ' FechaPresentacion and CSV come from the presentation block and are added last, after
        ' Observaciones.
        dt.Columns.Add("FechaPresentacion", GetType(Date))
        dt.Columns.Add("CSV", GetType(String))

        Return dt
    End Function

#End Region

End Class
