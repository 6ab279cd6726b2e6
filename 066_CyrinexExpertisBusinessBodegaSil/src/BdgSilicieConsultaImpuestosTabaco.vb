' Builds the request message for a consultation of tobacco tax entries and turns the reply into a
' result table or an error log. PrepararMensajeConsultaImpuestosTabaco is the entry point: it asks
' ProcessServer.ExecuteTask to run the header and body builders, and the body builder in turn runs
' one builder per filter group, all reading the same DataConsultaAsientos. Each filter builder
' returns Nothing when none of its inputs is supplied, so an empty group is left out of the
' message rather than sent empty. TratarRespuestaConsultaImpuestosTabaco handles the reply: it
' stores the reply file name on the matching send-control row, then either adds one row per
' returned entry to a table shaped by GetEstructuraRespuestaConsultaImpuestosAlcohol, or gathers
' the errors into the result log.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.General

Public Class BdgSilicieConsultaImpuestosTabaco

    ''' <summary>
    ''' Entry point for the outgoing message. The header must be built before the body because the
    ''' message Id is copied from the header's identifier on the next line; reading mensaje.Cabecera
    ''' earlier would fail. The header and the body are built from the same data object, so one set
    ''' of establishment and filter values drives the whole request.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeConsultaImpuestosTabaco(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As ImpuestosTabacoConsulta.IEST2V1Ent
        Dim mensaje As New ImpuestosTabacoConsulta.IEST2V1Ent

        mensaje.Cabecera = ProcessServer.ExecuteTask(Of DataConsultaAsientos, ImpuestosTabacoConsulta.CabeceraMensajeType)(AddressOf GetCabeceraMensaje, data, services)
        ' Id and Cabecera.IdentificadorMensaje hold the same GUID string, which ties the envelope
        ' to its header.
        mensaje.Id = mensaje.Cabecera.IdentificadorMensaje
        mensaje.Cuerpo = ProcessServer.ExecuteTask(Of DataConsultaAsientos, ImpuestosTabacoConsulta.CuerpoConsultaTyPe)(AddressOf GetCuerpoMensaje, data, services)

        Return mensaje
    End Function

    ''' <summary>
    ''' Fills the establishment block straight from the input, with no checks, and stamps the header
    ''' with a new identifier.
    ''' </summary>
    <Task()> Public Shared Function GetCabeceraMensaje(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As ImpuestosTabacoConsulta.CabeceraMensajeType
        Dim datosEstablecimiento As New ImpuestosTabacoConsulta.DatosEstablecimientoType

        datosEstablecimiento.SYNOLOREs = data.Caees
        datosEstablecimiento.NIFEs = data.Nifees

        Dim cabecera As New ImpuestosTabacoConsulta.CabeceraMensajeType
        ' A fresh GUID is made on every call, so two calls for the same data give two different
        ' identifiers. Only the copy made by PrepararMensajeConsultaImpuestosTabaco links the
        ' header to the message Id.
        cabecera.IdentificadorMensaje = Guid.NewGuid.ToString
        cabecera.DatosEstablecimiento = datosEstablecimiento

        Return cabecera
    End Function

    ''' <summary>
    ''' The body always carries both a pagination key and a filter object, even when no filter
    ''' values are supplied.
    ''' </summary>
    <Task()> Public Shared Function GetCuerpoMensaje(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As ImpuestosTabacoConsulta.CuerpoConsultaTyPe
        Dim cuerpo As New ImpuestosTabacoConsulta.CuerpoConsultaTyPe

        cuerpo.ClavePaginacion = ProcessServer.ExecuteTask(Of DataConsultaAsientos, ImpuestosTabacoConsulta.CuerpoConsultaTyPeClavePaginacion)(AddressOf GetClavePaginacion, data, services)
        cuerpo.Filtro = ProcessServer.ExecuteTask(Of DataConsultaAsientos, ImpuestosTabacoConsulta.CuerpoConsultaTyPeFiltro)(AddressOf GetFiltro, data, services)

        Return cuerpo
    End Function

    ''' <summary>
    ''' The page number is fixed at 1, so every request built here asks for the first page of
    ''' results only; nothing in this class requests further pages.
    ''' </summary>
    <Task()> Public Shared Function GetClavePaginacion(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As ImpuestosTabacoConsulta.CuerpoConsultaTyPeClavePaginacion
        Dim paginacion As New ImpuestosTabacoConsulta.CuerpoConsultaTyPeClavePaginacion
        paginacion.Pagina = 1
        Return paginacion
    End Function

    ''' <summary>
    ''' Unlike the group builders, this always returns a filter object. Any of its five groups may
    ''' be Nothing when the matching input fields are empty.
    ''' </summary>
    <Task()> Public Shared Function GetFiltro(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As ImpuestosTabacoConsulta.CuerpoConsultaTyPeFiltro
        Dim filtro As ImpuestosTabacoConsulta.CuerpoConsultaTyPeFiltro = Nothing

        filtro = New ImpuestosTabacoConsulta.CuerpoConsultaTyPeFiltro
        filtro.DatosProductoConsulta = ProcessServer.ExecuteTask(Of DataConsultaAsientos, ImpuestosTabacoConsulta.CuerpoConsultaTyPeFiltroDatosProductoConsulta)(AddressOf GetDatosProductoConsulta, data, services)
        filtro.DatosMovimiento = ProcessServer.ExecuteTask(Of DataConsultaAsientos, ImpuestosTabacoConsulta.CuerpoConsultaTyPeFiltroDatosMovimiento)(AddressOf GetDatosMovimiento, data, services)
        filtro.DatosJustificante = ProcessServer.ExecuteTask(Of DataConsultaAsientos, ImpuestosTabacoConsulta.CuerpoConsultaTyPeFiltroDatosJustificante)(AddressOf GetDatosJustificante, data, services)
        filtro.DatosIdentificativosAsiento = ProcessServer.ExecuteTask(Of DataConsultaAsientos, ImpuestosTabacoConsulta.CuerpoConsultaTyPeFiltroDatosIdentificativosAsiento)(AddressOf GetDatosIdentificativosAsiento, data, services)
        filtro.FiltroFecha = ProcessServer.ExecuteTask(Of DataConsultaAsientos, ImpuestosTabacoConsulta.CuerpoConsultaTyPeFiltroFiltroFecha)(AddressOf GetFiltroFecha, data, services)

        Return filtro
    End Function

    ''' <summary>
    ''' Product filter. The outer test creates the group only if at least one of the five product
    ''' fields is non-empty, judged by Length being nonzero. Inside, each field is copied only when
    ''' it is itself supplied, so the others stay unset. For example, with only CodigoNC filled, the
    ''' group holds just CodigoNC, and with all five empty the method returns Nothing.
    ''' </summary>
    <Task()> Public Shared Function GetDatosProductoConsulta(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As ImpuestosTabacoConsulta.CuerpoConsultaTyPeFiltroDatosProductoConsulta
        Dim datosProductoConsulta As ImpuestosTabacoConsulta.CuerpoConsultaTyPeFiltroDatosProductoConsulta = Nothing

        If Length(data.Epigrafe) <> 0 OrElse Length(data.CodigoEpigrafe) <> 0 OrElse Length(data.Clave) <> 0 OrElse Length(data.CodigoNC) <> 0 OrElse Length(data.RefProducto) <> 0 Then
            datosProductoConsulta = New ImpuestosTabacoConsulta.CuerpoConsultaTyPeFiltroDatosProductoConsulta
            If Length(data.Epigrafe) <> 0 Then datosProductoConsulta.EpigrafeFiscal = data.Epigrafe
            If Length(data.CodigoEpigrafe) <> 0 Then datosProductoConsulta.CodigoEpigrafe = data.CodigoEpigrafe
            If Length(data.Clave) <> 0 Then datosProductoConsulta.Clave = data.Clave
            If Length(data.CodigoNC) <> 0 Then datosProductoConsulta.CodigoNC = data.CodigoNC
            If Length(data.RefProducto) <> 0 Then datosProductoConsulta.RefProducto = data.RefProducto
        End If

        Return datosProductoConsulta
    End Function

    ''' <summary>
    ''' Movement filter: a single field, so the group exists only when TipoMovimiento is supplied,
    ''' and otherwise Nothing is returned.
    ''' </summary>
    <Task()> Public Shared Function GetDatosMovimiento(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As ImpuestosTabacoConsulta.CuerpoConsultaTyPeFiltroDatosMovimiento
        Dim datosMovimiento As ImpuestosTabacoConsulta.CuerpoConsultaTyPeFiltroDatosMovimiento = Nothing

        If Length(data.TipoMovimiento) <> 0 Then
            datosMovimiento = New ImpuestosTabacoConsulta.CuerpoConsultaTyPeFiltroDatosMovimiento
            datosMovimiento.TipoMovimiento = data.TipoMovimiento
        End If

        Return datosMovimiento
    End Function

    ''' <summary>
    ''' Voucher filter, built the same way on NumJustificante alone.
    ''' </summary>
    <Task()> Public Shared Function GetDatosJustificante(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As ImpuestosTabacoConsulta.CuerpoConsultaTyPeFiltroDatosJustificante
        Dim datosJustificante As ImpuestosTabacoConsulta.CuerpoConsultaTyPeFiltroDatosJustificante = Nothing

        If Length(data.NumJustificante) <> 0 Then
            datosJustificante = New ImpuestosTabacoConsulta.CuerpoConsultaTyPeFiltroDatosJustificante
            datosJustificante.NumJustificante = data.NumJustificante
        End If

        Return datosJustificante
    End Function

    ''' <summary>
    ''' Entry identification filter, using the same two-level test as the product filter. A group is
    ''' created if any of NumeroAsiento, NumReferenciaInterno or TipoAsiento is non-empty, and then
    ''' only the supplied ones are set.
    ''' </summary>
    <Task()> Public Shared Function GetDatosIdentificativosAsiento(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As ImpuestosTabacoConsulta.CuerpoConsultaTyPeFiltroDatosIdentificativosAsiento
        Dim datosIdentificativosAsiento As ImpuestosTabacoConsulta.CuerpoConsultaTyPeFiltroDatosIdentificativosAsiento = Nothing

        If Length(data.NumeroAsiento) <> 0 OrElse Length(data.NumReferenciaInterno) <> 0 OrElse Length(data.TipoAsiento) <> 0 Then
            datosIdentificativosAsiento = New ImpuestosTabacoConsulta.CuerpoConsultaTyPeFiltroDatosIdentificativosAsiento
            If Length(data.NumeroAsiento) <> 0 Then datosIdentificativosAsiento.NumeroAsiento = data.NumeroAsiento
            If Length(data.NumReferenciaInterno) <> 0 Then datosIdentificativosAsiento.NumReferenciaInterno = data.NumReferenciaInterno
            If Length(data.TipoAsiento) <> 0 Then datosIdentificativosAsiento.TipoAsiento = data.TipoAsiento
        End If

        Return datosIdentificativosAsiento
    End Function

    ''' <summary>
    ''' Date filter. The outer group is created when any of the six nullable bounds has a value,
    ''' then each of the three date ranges is built separately and may come back Nothing. For
    ''' example, if only FechaRegistroHasta is set, FechaMovimiento and FechaPresentacion are
    ''' Nothing and FechaRegistroContable carries only FecRegHasta.
    ''' </summary>
    <Task()> Public Shared Function GetFiltroFecha(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As ImpuestosTabacoConsulta.CuerpoConsultaTyPeFiltroFiltroFecha
        Dim filtroFecha As ImpuestosTabacoConsulta.CuerpoConsultaTyPeFiltroFiltroFecha = Nothing

        If data.FechaMovimientoDesde.HasValue OrElse data.FechaMovimientoHasta.HasValue OrElse data.FechaRegistroDesde.HasValue OrElse data.FechaRegistroHasta.HasValue OrElse data.FechaPresentacionDesde.HasValue OrElse data.FechaPresentacionHasta.HasValue Then
            filtroFecha = New ImpuestosTabacoConsulta.CuerpoConsultaTyPeFiltroFiltroFecha
            filtroFecha.FechaMovimiento = ProcessServer.ExecuteTask(Of DataConsultaAsientos, ImpuestosTabacoConsulta.CuerpoConsultaTyPeFiltroFiltroFechaFechaMovimiento)(AddressOf GetFiltroFechaMovimiento, data, services)
            filtroFecha.FechaRegistroContable = ProcessServer.ExecuteTask(Of DataConsultaAsientos, ImpuestosTabacoConsulta.CuerpoConsultaTyPeFiltroFiltroFechaFechaRegistroContable)(AddressOf GetFiltroFechaRegistroContable, data, services)
            filtroFecha.FechaPresentacion = ProcessServer.ExecuteTask(Of DataConsultaAsientos, ImpuestosTabacoConsulta.CuerpoConsultaTyPeFiltroFiltroFechaFechaPresentacion)(AddressOf GetFiltroFechaPresentacion, data, services)
        End If

        Return filtroFecha
    End Function

    ''' <summary>
    ''' Builds the movement date range when at least one bound has a value. Either bound may be
    ''' missing, so an open-ended range is sent as-is.
    ''' </summary>
    <Task()> Public Shared Function GetFiltroFechaMovimiento(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As ImpuestosTabacoConsulta.CuerpoConsultaTyPeFiltroFiltroFechaFechaMovimiento
        Dim fechaMovimientoDesde As ImpuestosTabacoConsulta.CuerpoConsultaTyPeFiltroFiltroFechaFechaMovimiento = Nothing

        If data.FechaMovimientoDesde.HasValue OrElse data.FechaMovimientoHasta.HasValue Then
            fechaMovimientoDesde = New ImpuestosTabacoConsulta.CuerpoConsultaTyPeFiltroFiltroFechaFechaMovimiento
            ' The round trip through a "yyyy-MM-dd" string drops the time of day. A bound holding
            ' 14:30 comes back as 00:00 on the same day, so only the calendar date reaches the
            ' message.
            If data.FechaMovimientoDesde.HasValue Then fechaMovimientoDesde.FecMovDesde = CDate(Format(data.FechaMovimientoDesde, "yyyy-MM-dd"))
            If data.FechaMovimientoHasta.HasValue Then fechaMovimientoDesde.FecMovHasta = CDate(Format(data.FechaMovimientoHasta, "yyyy-MM-dd"))
        End If

        Return fechaMovimientoDesde
    End Function

    ''' <summary>
    ''' Accounting registration date range, built the same way as the movement range: the time is
    ''' dropped and each bound is optional.
    ''' </summary>
    <Task()> Public Shared Function GetFiltroFechaRegistroContable(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As ImpuestosTabacoConsulta.CuerpoConsultaTyPeFiltroFiltroFechaFechaRegistroContable
        Dim fechaRegistroContableDesde As ImpuestosTabacoConsulta.CuerpoConsultaTyPeFiltroFiltroFechaFechaRegistroContable = Nothing

        If data.FechaRegistroDesde.HasValue OrElse data.FechaRegistroHasta.HasValue Then
            fechaRegistroContableDesde = New ImpuestosTabacoConsulta.CuerpoConsultaTyPeFiltroFiltroFechaFechaRegistroContable
            If data.FechaRegistroDesde.HasValue Then fechaRegistroContableDesde.FecRegDesde = CDate(Format(data.FechaRegistroDesde, "yyyy-MM-dd"))
            If data.FechaRegistroHasta.HasValue Then fechaRegistroContableDesde.FecRegHasta = CDate(Format(data.FechaRegistroHasta, "yyyy-MM-dd"))
        End If

        Return fechaRegistroContableDesde
    End Function

    ''' <summary>
    ''' Submission date range, with the same rules as the other two ranges.
    ''' </summary>
    <Task()> Public Shared Function GetFiltroFechaPresentacion(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As ImpuestosTabacoConsulta.CuerpoConsultaTyPeFiltroFiltroFechaFechaPresentacion
        Dim fechapresentacionDesde As ImpuestosTabacoConsulta.CuerpoConsultaTyPeFiltroFiltroFechaFechaPresentacion = Nothing

        If data.FechaPresentacionDesde.HasValue OrElse data.FechaPresentacionHasta.HasValue Then
            fechapresentacionDesde = New ImpuestosTabacoConsulta.CuerpoConsultaTyPeFiltroFiltroFechaFechaPresentacion
            If data.FechaPresentacionDesde.HasValue Then fechapresentacionDesde.FecPresDesde = CDate(Format(data.FechaPresentacionDesde, "yyyy-MM-dd"))
            If data.FechaPresentacionHasta.HasValue Then fechapresentacionDesde.FecPresHasta = CDate(Format(data.FechaPresentacionHasta, "yyyy-MM-dd"))
        End If

        Return fechapresentacionDesde
    End Function

    ''' <summary>
    ''' Handles the reply to a sent request. It first records the reply file name against the
    ''' send-control row, then branches on the runtime type of ResultadoEnvio. A successful reply
    ''' with entries fills DatosResultado, a successful reply without entries adds one message to
    ''' the log, and an error reply adds one log entry per functional error. When ResultadoEnvio is
    ''' Nothing, the result is returned with neither a table nor a log.
    ''' </summary>
    <Task()> Public Shared Function TratarRespuestaConsultaImpuestosTabaco(ByVal data As DataTratarRespuesta, ByVal services As ServiceProvider) As DataConsultaResult
        Dim result As New DataConsultaResult
        Dim dt As DataTable

        ' Looks up the send-control record by its GUID. Only the first matching row is updated.
        ' When no row matches, the file name is not stored and the reply is still processed.
        dt = New BdgSilicieControlEnvio().Filter(New GuidFilterItem("IDControlEnvio", data.IdControlEnvio), Nothing, Nothing)
        If dt.Rows.Count > 0 Then
            Dim dr As DataRow = dt.Rows(0)
            dr("FicheroRecibido") = data.NombreFicheroRespuesta
            ' Writes the changed row back through BusinessHelper before the reply content is
            ' examined, so the file name is kept whatever the reply holds.
            BusinessHelper.UpdateTable(dt)
        End If

        If Not data.ResultadoEnvio Is Nothing Then
            If TypeOf (data.ResultadoEnvio) Is ImpuestosTabacoConsulta.IEST2V1Sal Then
                If Not data.ResultadoEnvio.Cuerpo.Asiento Is Nothing Then
                    ' The result table is created only here, so DatosResultado is set only when
                    ' the reply actually returned entries.
                    result.DatosResultado = ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf GetEstructuraRespuestaConsultaImpuestosAlcohol, Nothing, services)
                    For Each asiento As ImpuestosTabacoConsulta.AsientoCompletoST2TyPe In data.ResultadoEnvio.Cuerpo.Asiento
                        ' Every row repeats the establishment and query date from the reply
                        ' header. The entry-specific columns are filled section by section below.
                        Dim nr As DataRow = result.DatosResultado.NewRow
                        nr("SYNOLOREs") = data.ResultadoEnvio.Cabecera.DatosEstablecimiento.SYNOLOREs
                        nr("NIFEs") = data.ResultadoEnvio.Cabecera.DatosEstablecimiento.NIFEs
                        nr("FechaConsulta") = data.ResultadoEnvio.Cabecera.FechaConsulta
                        ' Each section of an entry is optional. When a section is Nothing, its
                        ' columns are skipped and stay DBNull in the row, so callers must allow
                        ' for nulls in any entry column.
                        If Not asiento.DatosIdentificativosAsiento Is Nothing Then
                            nr("NumeroAsiento") = asiento.DatosIdentificativosAsiento.NumeroAsiento
                            nr("NumReferenciaInterno") = asiento.DatosIdentificativosAsiento.NumReferenciaInterno
                            nr("NumAsientoPrevio") = asiento.DatosIdentificativosAsiento.NumAsientoPrevio
                            nr("TipoAsiento") = asiento.DatosIdentificativosAsiento.TipoAsiento
                            nr("MotivoAnulacion") = asiento.DatosIdentificativosAsiento.MotivoAnulacion
                        End If
                        If Not asiento.DatosFecha Is Nothing Then
                            nr("FechaMovimiento") = asiento.DatosFecha.FechaMovimiento
                            ' Optional numeric and date values are copied only when their
                            ' Specified flag is set. Otherwise the column stays DBNull instead of
                            ' taking the type's default, such as a zero date.
                            If asiento.DatosFecha.FechaRegistroContableSpecified Then nr("FechaRegistroContable") = asiento.DatosFecha.FechaRegistroContable
                        End If
                        If Not asiento.DatosMovimiento Is Nothing Then
                            nr("TipoMovimiento") = asiento.DatosMovimiento.TipoMovimiento
                            nr("DiferenciasDeMenos") = asiento.DatosMovimiento.DiferenciasDeMenos
                            nr("Regimen") = asiento.DatosMovimiento.Regimen
                        End If
                        If Not asiento.DatosJustificante Is Nothing Then
                            nr("TipoJustificante") = asiento.DatosJustificante.TipoJustificante
                            nr("NumJustificante") = asiento.DatosJustificante.NumJustificante
                        End If
                        If Not asiento.DatosOpeTransformacion Is Nothing Then
                            nr("TipoOpTransformacion") = asiento.DatosOpeTransformacion.TipoOpTransformacion
                            nr("NumOpTransformacion") = asiento.DatosOpeTransformacion.NumOpTransformacion
                            nr("UniProcFracCodigo") = asiento.DatosOpeTransformacion.UniProcFracCodigo
                            nr("UniProcFracDescripcion") = asiento.DatosOpeTransformacion.UniProcFracDescripcion
                        End If
                        If Not asiento.DatosOrigenDestino Is Nothing Then
                            nr("OD_TipDocumentoIdent") = asiento.DatosOrigenDestino.OD_TipDocumentoIdent
                            nr("OD_NUMDocumentoIdent") = asiento.DatosOrigenDestino.OD_NUMDocumentoIdent
                            nr("OD_RazonSocial") = asiento.DatosOrigenDestino.OD_RazonSocial
                            nr("OD_SYNOLOR_Seed") = asiento.DatosOrigenDestino.OD_SYNOLOR_Seed
                        End If
                        If Not asiento.DatosRepercusion Is Nothing Then
                            nr("REP_TipDocumentoIdent") = asiento.DatosRepercusion.REP_TipDocumentoIdent
                            nr("REP_NUMDocumentoIdent") = asiento.DatosRepercusion.REP_NUMDocumentoIdent
                            nr("REP_RazonSocial") = asiento.DatosRepercusion.REP_RazonSocial
                        End If
                        If Not asiento.DatosProducto Is Nothing Then
                            nr("EpigrafeFiscal") = asiento.DatosProducto.EpigrafeFiscal
                            nr("CodigoEpigrafe") = asiento.DatosProducto.CodigoEpigrafe
                            nr("CodigoNC") = asiento.DatosProducto.CodigoNC
                            nr("DescripcionProducto") = asiento.DatosProducto.DescripcionProducto
                            nr("RefProducto") = asiento.DatosProducto.RefProducto
                            nr("UnidadMedida") = asiento.DatosProducto.UnidadMedida
                            nr("Cantidad") = asiento.DatosProducto.Cantidad
                            ' Tobacco-specific data sits inside the product section and is read
                            ' only when both levels are present. Each of the four measures is
                            ' guarded by its own Specified flag, while the sales-unit description
                            ' is copied whenever the tobacco block exists.
                            If Not asiento.DatosProducto.DatosTabaco Is Nothing Then
                                If asiento.DatosProducto.DatosTabaco.PesoBrutoSpecified Then nr("PesoBruto") = asiento.DatosProducto.DatosTabaco.PesoBruto
                                If asiento.DatosProducto.DatosTabaco.ValorGlobalTabacoSpecified Then nr("ValorGlobalTabaco") = asiento.DatosProducto.DatosTabaco.ValorGlobalTabaco
                                If asiento.DatosProducto.DatosTabaco.PrecioVentaPublicoSpecified Then nr("PrecioVentaPublico") = asiento.DatosProducto.DatosTabaco.PrecioVentaPublico
                                If asiento.DatosProducto.DatosTabaco.ContenidoUnidadVentaSpecified Then nr("ContenidoUnidadVenta") = asiento.DatosProducto.DatosTabaco.ContenidoUnidadVenta
                                nr("DescripcionUnidadVenta") = asiento.DatosProducto.DatosTabaco.DescripcionUnidadVenta
                            End If
                        End If
                        If Not asiento.DatosPresentacion Is Nothing Then
                            nr("FechaPresentacion") = asiento.DatosPresentacion.FechaPresentacion
                            nr("CSV") = asiento.DatosPresentacion.CSV
                        End If
                        nr("Observaciones") = asiento.Observaciones
                        ' The row is added only after every section has been copied, so the table
                        ' gains exactly one row per entry in the reply, in the reply's order.
                        result.DatosResultado.Rows.Add(nr)
                    Next
                Else
                    ' The log is created lazily. The same check appears in the error branch so
                    ' that either path can append to it.
                    If result.Log Is Nothing Then
                        result.Log = New Business.General.LogProcess()
                    End If
                    ' Grows the error array by one slot and fills the new last slot. With two
                    ' existing errors, ReDim to upper bound 2 gives three elements, and the
                    ' message goes into index 2. Earlier entries are kept by Preserve.
                    ReDim Preserve result.Log.Errors(result.Log.Errors.Length)
                    result.Log.Errors(result.Log.Errors.Length - 1) = New ClassErrors(Nothing, AdminData.GetMessageText("No se han recuperado asientos que cumplan los criterios de búsqueda."))
                End If
            ElseIf TypeOf (data.ResultadoEnvio) Is ImpuestosTabacoConsulta.MensajeError Then
                ' An error reply is cast to MensajeError so that its error list can be read. Each
                ' functional error becomes one log entry carrying its code and reason, in the
                ' order the reply lists them.
                For Each err As ImpuestosTabacoConsulta.ErrorFuncionalTipo In DirectCast(data.ResultadoEnvio, ImpuestosTabacoConsulta.MensajeError).Cuerpo.ContenidoErrores
                    If result.Log Is Nothing Then
                        result.Log = New Business.General.LogProcess()
                    End If
                    ReDim Preserve result.Log.Errors(result.Log.Errors.Length)
                    result.Log.Errors(result.Log.Errors.Length - 1) = New ClassErrors(err.CodigoError, err.MotivoError)
                Next
            End If
        End If
        Return result
    End Function

    ''' <summary>
    ''' Defines the columns of the result table. The names must match the string keys used in
    ''' TratarRespuestaConsultaImpuestosTabaco, because assigning to a column that does not exist
    ''' makes the DataRow indexer throw. Dates are typed as Date and measures as Double, so values
    ''' written into those columns must convert to those types.
    ''' </summary>
    <Task()> Public Shared Function GetEstructuraRespuestaConsultaImpuestosAlcohol(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("SYNOLOREs", GetType(String))
        dt.Columns.Add("NIFEs", GetType(String))
        ' Query, movement, registration and submission dates are the only Date columns. Every
        ' other non-numeric field is kept as String.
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
        dt.Columns.Add("DescripcionProducto", GetType(String))
        dt.Columns.Add("RefProducto", GetType(String))
        dt.Columns.Add("UnidadMedida", GetType(String))
        ' Quantity and the four tobacco measures are the only Double columns; PesoBruto to
        ' ContenidoUnidadVenta stay DBNull when the reply does not specify them.
        dt.Columns.Add("Cantidad", GetType(Double))
        dt.Columns.Add("PesoBruto", GetType(Double))
        dt.Columns.Add("ValorGlobalTabaco", GetType(Double))
        dt.Columns.Add("PrecioVentaPublico", GetType(Double))
        dt.Columns.Add("ContenidoUnidadVenta", GetType(Double))
        dt.Columns.Add("DescripcionUnidadVenta", GetType(String))
        dt.Columns.Add("FechaPresentacion", GetType(Date))
        dt.Columns.Add("CSV", GetType(String))
        dt.Columns.Add("Observaciones", GetType(String))

        Return dt
    End Function

End Class
