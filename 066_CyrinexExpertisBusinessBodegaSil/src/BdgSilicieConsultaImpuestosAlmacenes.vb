' Builds the request object for a query of entries (asientos) and turns the reply object into a
' flat DataTable. PrepararMensajeConsultaImpuestosAlmacenes is the entry point for the request. It
' builds a header and a body, and the body then calls one builder per filter section; every
' builder reads the same DataConsultaAsientos and is run through ProcessServer.ExecuteTask. A
' filter section is left Nothing when none of its input fields is supplied.
' TratarRespuestaConsultaImpuestosAlmacenes handles the reply: it first records the received file
' name on the send-control record, then either fills one row per returned entry into the table
' shaped by GetEstructuraRespuestaConsultaImpuestosAlcohol or copies the reply's functional errors
' into the result log.
Option Compare Text

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

''' <summary>
''' Every member is Shared and works only on its arguments, so no state is shared between calls. The
''' one ordering rule is that the header must exist before the message Id is read from it.
''' </summary>
Public Class BdgSilicieConsultaImpuestosAlmacenes
    ''' <summary>
    ''' Builds the request. The header comes first because the message Id is copied from its
    ''' IdentificadorMensaje. The body is built separately from the same input. The services
    ''' argument is passed unchanged to every builder.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeConsultaImpuestosAlmacenes(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As ImpuestosAlmacenesConsulta.IESM2V1Ent
        Dim oConsultaImpuestosAlcohol As New ImpuestosAlmacenesConsulta.IESM2V1Ent
        oConsultaImpuestosAlcohol.Cabecera = ProcessServer.ExecuteTask(Of DataConsultaAsientos, ImpuestosAlmacenesConsulta.CabeceraMensajeType)(AddressOf GetCabeceraMensaje, data, services)
        ' Id and Cabecera.IdentificadorMensaje must carry the same value. Reading it back from the
        ' header, rather than making a second Guid, keeps the two equal.
        oConsultaImpuestosAlcohol.Id = oConsultaImpuestosAlcohol.Cabecera.IdentificadorMensaje
        oConsultaImpuestosAlcohol.Cuerpo = ProcessServer.ExecuteTask(Of DataConsultaAsientos, ImpuestosAlmacenesConsulta.CuerpoConsultaTyPe)(AddressOf GetCuerpoMensaje, data, services)

        Return oConsultaImpuestosAlcohol
    End Function

    ''' <summary>
    ''' Puts the establishment's two identifiers from the input into the header and gives the
    ''' message a new identifier.
    ''' </summary>
    <Task()> Public Shared Function GetCabeceraMensaje(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As ImpuestosAlmacenesConsulta.CabeceraMensajeType
        Dim oDatosEstablecimiento As New ImpuestosAlmacenesConsulta.DatosEstablecimientoType
        oDatosEstablecimiento.SYNOLOREs = data.Caees
        oDatosEstablecimiento.NIFEs = data.Nifees

        Dim oCabecera As New ImpuestosAlmacenesConsulta.CabeceraMensajeType
        ' A new Guid is made on each call, so two calls for the same input give different
        ' identifiers. PrepararMensajeConsultaImpuestosAlmacenes calls this once per message.
        oCabecera.IdentificadorMensaje = Guid.NewGuid.ToString
        oCabecera.DatosEstablecimiento = oDatosEstablecimiento

        Return oCabecera
    End Function

    ''' <summary>
    ''' The body is the paging key plus the filter, and each is made by its own builder from the
    ''' same input.
    ''' </summary>
    <Task()> Public Shared Function GetCuerpoMensaje(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As ImpuestosAlmacenesConsulta.CuerpoConsultaTyPe
        Dim oCuerpo As New ImpuestosAlmacenesConsulta.CuerpoConsultaTyPe
        oCuerpo.ClavePaginacion = ProcessServer.ExecuteTask(Of DataConsultaAsientos, ImpuestosAlmacenesConsulta.CuerpoConsultaTyPeClavePaginacion)(AddressOf GetClavePaginacion, data, services)
        oCuerpo.Filtro = ProcessServer.ExecuteTask(Of DataConsultaAsientos, ImpuestosAlmacenesConsulta.CuerpoConsultaTyPeFiltro)(AddressOf GetFiltro, data, services)

        Return oCuerpo
    End Function

    <Task()> Public Shared Function GetClavePaginacion(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As ImpuestosAlmacenesConsulta.CuerpoConsultaTyPeClavePaginacion
        Dim oClavePaginacion As New ImpuestosAlmacenesConsulta.CuerpoConsultaTyPeClavePaginacion
        ' The request always asks for page 1. Nothing here moves to a later page, so only the
        ' first page of matches is requested.
        oClavePaginacion.Pagina = 1
        Return oClavePaginacion
    End Function

    ''' <summary>
    ''' Assembles the five filter sections. Each section builder returns Nothing when all its input
    ''' fields are empty, so the filter carries only the sections for which something was supplied.
    ''' When nothing at all is supplied, all five stay Nothing, but the filter object itself is
    ''' still returned.
    ''' </summary>
    <Task()> Public Shared Function GetFiltro(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As ImpuestosAlmacenesConsulta.CuerpoConsultaTyPeFiltro
        Dim oFiltro As ImpuestosAlmacenesConsulta.CuerpoConsultaTyPeFiltro = Nothing

        oFiltro = New ImpuestosAlmacenesConsulta.CuerpoConsultaTyPeFiltro

        ' The sections are built in this fixed order, but each one reads only the input, so the
        ' order does not change the result.
        oFiltro.DatosProductoConsulta = ProcessServer.ExecuteTask(Of DataConsultaAsientos, ImpuestosAlmacenesConsulta.CuerpoConsultaTyPeFiltroDatosProductoConsulta)(AddressOf GetDatosProductoConsulta, data, services)
        oFiltro.DatosMovimiento = ProcessServer.ExecuteTask(Of DataConsultaAsientos, ImpuestosAlmacenesConsulta.CuerpoConsultaTyPeFiltroDatosMovimiento)(AddressOf GetDatosMovimiento, data, services)
        oFiltro.DatosJustificante = ProcessServer.ExecuteTask(Of DataConsultaAsientos, ImpuestosAlmacenesConsulta.CuerpoConsultaTyPeFiltroDatosJustificante)(AddressOf GetDatosJustificante, data, services)
        oFiltro.DatosIdentificativosAsiento = ProcessServer.ExecuteTask(Of DataConsultaAsientos, ImpuestosAlmacenesConsulta.CuerpoConsultaTyPeFiltroDatosIdentificativosAsiento)(AddressOf GetDatosIdentificativosAsiento, data, services)
        oFiltro.FiltroFecha = ProcessServer.ExecuteTask(Of DataConsultaAsientos, ImpuestosAlmacenesConsulta.CuerpoConsultaTyPeFiltroFiltroFecha)(AddressOf GetFiltroFecha, data, services)

        Return oFiltro
    End Function

    ''' <summary>
    ''' Makes the product section only if at least one of its five fields passes Length, and then
    ''' sets only those fields. Example: if only CodigoNC is supplied, the outer test passes on that
    ''' field alone, a new object is created and only CodigoNC is assigned. EpigrafeFiscal,
    ''' CodigoEpigrafe, Clave and RefProducto keep their defaults.
    ''' </summary>
    <Task()> Public Shared Function GetDatosProductoConsulta(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As ImpuestosAlmacenesConsulta.CuerpoConsultaTyPeFiltroDatosProductoConsulta
        Dim oDatosProducto As ImpuestosAlmacenesConsulta.CuerpoConsultaTyPeFiltroDatosProductoConsulta = Nothing
        ' The outer OrElse list must name the same fields as the assignments below. A field added
        ' to one list but not the other would either never be sent or would create an empty
        ' section.
        If Length(data.Epigrafe) OrElse Length(data.CodigoEpigrafe) OrElse Length(data.Clave) OrElse Length(data.CodigoNC) OrElse Length(data.RefProducto) Then
            oDatosProducto = New ImpuestosAlmacenesConsulta.CuerpoConsultaTyPeFiltroDatosProductoConsulta
            If Length(data.Epigrafe) Then oDatosProducto.EpigrafeFiscal = data.Epigrafe
            If Length(data.CodigoEpigrafe) Then oDatosProducto.CodigoEpigrafe = data.CodigoEpigrafe
            If Length(data.Clave) Then oDatosProducto.Clave = data.Clave
            If Length(data.CodigoNC) Then oDatosProducto.CodigoNC = data.CodigoNC
            If Length(data.RefProducto) Then oDatosProducto.RefProducto = data.RefProducto
        End If
        Return oDatosProducto
    End Function

    ''' <summary>
    ''' The movement section holds a single field, so it exists exactly when TipoMovimiento passes
    ''' Length.
    ''' </summary>
    <Task()> Public Shared Function GetDatosMovimiento(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As ImpuestosAlmacenesConsulta.CuerpoConsultaTyPeFiltroDatosMovimiento
        Dim odatosMovimiento As ImpuestosAlmacenesConsulta.CuerpoConsultaTyPeFiltroDatosMovimiento = Nothing

        If Length(data.TipoMovimiento) Then
            odatosMovimiento = New ImpuestosAlmacenesConsulta.CuerpoConsultaTyPeFiltroDatosMovimiento
            odatosMovimiento.TipoMovimiento = data.TipoMovimiento
        End If

        Return odatosMovimiento
    End Function
    ''' <summary>
    ''' Follows the same pattern as the movement section, keyed on NumJustificante.
    ''' </summary>
    <Task()> Public Shared Function GetDatosJustificante(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As ImpuestosAlmacenesConsulta.CuerpoConsultaTyPeFiltroDatosJustificante
        Dim odatosJustificante As ImpuestosAlmacenesConsulta.CuerpoConsultaTyPeFiltroDatosJustificante = Nothing

        If Length(data.NumJustificante) Then
            odatosJustificante = New ImpuestosAlmacenesConsulta.CuerpoConsultaTyPeFiltroDatosJustificante
            odatosJustificante.NumJustificante = data.NumJustificante
        End If

        Return odatosJustificante
    End Function
    ''' <summary>
    ''' Makes the entry-identification section when any of the entry number, internal reference or
    ''' entry type is supplied. Each field is copied only if it passes Length on its own.
    ''' </summary>
    <Task()> Public Shared Function GetDatosIdentificativosAsiento(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As ImpuestosAlmacenesConsulta.CuerpoConsultaTyPeFiltroDatosIdentificativosAsiento
        Dim oDatosIdentificativosAsiento As ImpuestosAlmacenesConsulta.CuerpoConsultaTyPeFiltroDatosIdentificativosAsiento = Nothing

        If Length(data.NumeroAsiento) OrElse Length(data.NumReferenciaInterno) OrElse Length(data.TipoAsiento) Then
            oDatosIdentificativosAsiento = New ImpuestosAlmacenesConsulta.CuerpoConsultaTyPeFiltroDatosIdentificativosAsiento
            If Length(data.NumeroAsiento) Then oDatosIdentificativosAsiento.NumeroAsiento = data.NumeroAsiento
            If Length(data.NumReferenciaInterno) Then oDatosIdentificativosAsiento.NumReferenciaInterno = data.NumReferenciaInterno
            If Length(data.TipoAsiento) Then oDatosIdentificativosAsiento.TipoAsiento = data.TipoAsiento
        End If
        Return oDatosIdentificativosAsiento
    End Function

    ''' <summary>
    ''' The date section groups three ranges. The outer test is the union of all six nullable
    ''' bounds, and each range is then built by its own builder, which rechecks its own pair.
    ''' Example: if only FechaRegistroHasta is set, the outer test passes, FechaMovimiento and
    ''' FechaPresentacion come back Nothing, and FechaRegistroContable holds only FecRegHasta.
    ''' </summary>
    <Task()> Public Shared Function GetFiltroFecha(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As ImpuestosAlmacenesConsulta.CuerpoConsultaTyPeFiltroFiltroFecha
        Dim oFiltroFecha As ImpuestosAlmacenesConsulta.CuerpoConsultaTyPeFiltroFiltroFecha = Nothing

        ' A new date bound must be added both here and in its range builder. Otherwise the range
        ' is either dropped or never reached.
        If data.FechaMovimientoDesde.HasValue OrElse data.FechaMovimientoHasta.HasValue OrElse _
            data.FechaRegistroDesde.HasValue OrElse data.FechaRegistroHasta.HasValue OrElse _
            data.FechaPresentacionDesde.HasValue OrElse data.FechaPresentacionHasta.HasValue Then
            oFiltroFecha = New ImpuestosAlmacenesConsulta.CuerpoConsultaTyPeFiltroFiltroFecha
            oFiltroFecha.FechaMovimiento = ProcessServer.ExecuteTask(Of DataConsultaAsientos, ImpuestosAlmacenesConsulta.CuerpoConsultaTyPeFiltroFiltroFechaFechaMovimiento)(AddressOf GetFiltroFechaMovimiento, data, services)
            oFiltroFecha.FechaRegistroContable = ProcessServer.ExecuteTask(Of DataConsultaAsientos, ImpuestosAlmacenesConsulta.CuerpoConsultaTyPeFiltroFiltroFechaFechaRegistroContable)(AddressOf GetFiltroFechaRegistroContable, data, services)
            oFiltroFecha.FechaPresentacion = ProcessServer.ExecuteTask(Of DataConsultaAsientos, ImpuestosAlmacenesConsulta.CuerpoConsultaTyPeFiltroFiltroFechaFechaPresentacion)(AddressOf GetFiltroFechaPresentacion, data, services)
        End If
        Return oFiltroFecha
    End Function

    ''' <summary>
    ''' Builds the movement-date range. Either bound may be given alone, leaving the other unset, so
    ''' ranges open at one end are allowed.
    ''' </summary>
    <Task()> Public Shared Function GetFiltroFechaMovimiento(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As ImpuestosAlmacenesConsulta.CuerpoConsultaTyPeFiltroFiltroFechaFechaMovimiento
        Dim oFiltroFecha As ImpuestosAlmacenesConsulta.CuerpoConsultaTyPeFiltroFiltroFechaFechaMovimiento = Nothing
        If data.FechaMovimientoDesde.HasValue OrElse data.FechaMovimientoHasta.HasValue Then
            oFiltroFecha = New ImpuestosAlmacenesConsulta.CuerpoConsultaTyPeFiltroFiltroFechaFechaMovimiento
            ' Bounds are sent as text in year-month-day order: a four-digit year and a zero-padded
            ' two-digit month and day, joined by hyphens.
            If data.FechaMovimientoDesde.HasValue Then oFiltroFecha.FecMovDesde = Format(data.FechaMovimientoDesde, "yyyy-MM-dd")
            If data.FechaMovimientoHasta.HasValue Then oFiltroFecha.FecMovHasta = Format(data.FechaMovimientoHasta, "yyyy-MM-dd")
        End If

        Return oFiltroFecha
    End Function
    ''' <summary>
    ''' Builds the accounting-registration date range, following the same rules and text format as
    ''' the movement-date range.
    ''' </summary>
    <Task()> Public Shared Function GetFiltroFechaRegistroContable(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As ImpuestosAlmacenesConsulta.CuerpoConsultaTyPeFiltroFiltroFechaFechaRegistroContable
        Dim oFiltroFecha As ImpuestosAlmacenesConsulta.CuerpoConsultaTyPeFiltroFiltroFechaFechaRegistroContable = Nothing
        If data.FechaRegistroDesde.HasValue OrElse data.FechaRegistroHasta.HasValue Then
            oFiltroFecha = New ImpuestosAlmacenesConsulta.CuerpoConsultaTyPeFiltroFiltroFechaFechaRegistroContable
            If data.FechaRegistroDesde.HasValue Then oFiltroFecha.FecRegDesde = Format(data.FechaRegistroDesde, "yyyy-MM-dd")
            If data.FechaRegistroHasta.HasValue Then oFiltroFecha.FecRegHasta = Format(data.FechaRegistroHasta, "yyyy-MM-dd")
        End If
        Return oFiltroFecha
    End Function
    ''' <summary>
    ''' Builds the submission date range, with the same rules and format as the other two ranges.
    ''' </summary>
    <Task()> Public Shared Function GetFiltroFechaPresentacion(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As ImpuestosAlmacenesConsulta.CuerpoConsultaTyPeFiltroFiltroFechaFechaPresentacion
        Dim oFiltroFecha As ImpuestosAlmacenesConsulta.CuerpoConsultaTyPeFiltroFiltroFechaFechaPresentacion = Nothing
        If data.FechaPresentacionDesde.HasValue OrElse data.FechaPresentacionHasta.HasValue Then
            oFiltroFecha = New ImpuestosAlmacenesConsulta.CuerpoConsultaTyPeFiltroFiltroFechaFechaPresentacion
            If data.FechaPresentacionDesde.HasValue Then oFiltroFecha.FecPresDesde = Format(data.FechaPresentacionDesde, "yyyy-MM-dd")
            If data.FechaPresentacionHasta.HasValue Then oFiltroFecha.FecPresHasta = Format(data.FechaPresentacionHasta, "yyyy-MM-dd")
        End If
        Return oFiltroFecha
    End Function

    ''' <summary>
    ''' Handles the reply. The send-control record is updated first, whatever the outcome, so the
    ''' received file name is stored even when ResultadoEnvio is Nothing or holds errors. The
    ''' reply's type then decides the path: a result message becomes rows in DatosResultado, an
    ''' error message becomes entries in Log.Errors, and any other type leaves the result empty.
    ''' </summary>
    <Task()> Public Shared Function TratarRespuestaConsultaImpuestosAlmacenes(ByVal data As DataTratarRespuesta, ByVal services As ServiceProvider) As DataConsultaResult
        Dim oResultado As New DataConsultaResult

        'Actualizamos el Nombre del fichero recibido en el Control de Envio
        Dim oDt As DataTable = New BdgSilicieControlEnvio().Filter(New GuidFilterItem("IDControlEnvio", data.IdControlEnvio), Nothing, Nothing)
        If oDt.Rows.Count > 0 Then
            ' Only the first matching row is changed.
            Dim oDtRow As DataRow = oDt.Rows(0)
            oDtRow("FicheroRecibido") = data.NombreFicheroRespuesta
            ' Saves the change through BusinessHelper.UpdateTable before any reply content is
            ' examined.
            BusinessHelper.UpdateTable(oDt)
        End If

        ' With no reply object at all, nothing is added, so the result has neither rows nor log
        ' errors.
        If Not data.ResultadoEnvio Is Nothing Then
            If TypeOf data.ResultadoEnvio Is ImpuestosAlmacenesConsulta.IESM2V1Sal Then
                ' A reply with no entries is reported as a log error rather than as an empty
                ' table. Callers therefore see the no-match case in Log, and DatosResultado stays
                ' unset.
                If Not (data.ResultadoEnvio.Cuerpo.Asiento Is Nothing) Then
                    ' The table comes from the fixed column layout. Every column name written
                    ' below must exist there, because the DataRow indexer throws for an unknown
                    ' column name.
                    oResultado.DatosResultado = ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf GetEstructuraRespuestaConsultaImpuestosAlcohol, Nothing, services)
                    For Each oAsiento As ImpuestosAlmacenesConsulta.AsientoCompletoSM2TyPe In data.ResultadoEnvio.Cuerpo.Asiento
                        ' NewRow gives a detached row with the table's schema. It becomes part of
                        ' DatosResultado only at Rows.Add, after all sections are copied.
                        Dim oRow As DataRow = oResultado.DatosResultado.NewRow
                        ' Header values are repeated on every row so that each row stands on its
                        ' own.
                        oRow("SYNOLOREs") = data.ResultadoEnvio.Cabecera.DatosEstablecimiento.SYNOLOREs
                        oRow("NIFEs") = data.ResultadoEnvio.Cabecera.DatosEstablecimiento.NIFEs
                        oRow("FechaConsulta") = data.ResultadoEnvio.Cabecera.FechaConsulta
                        ' Each block below copies a section only when the reply contains it.
                        ' Columns of a missing section keep the DBNull value that a new DataTable
                        ' row starts with.
                        If Not (oAsiento.DatosIdentificativosAsiento Is Nothing) Then
                            oRow("NumeroAsiento") = oAsiento.DatosIdentificativosAsiento.NumeroAsiento
                            oRow("NumReferenciaInterno") = oAsiento.DatosIdentificativosAsiento.NumReferenciaInterno
                            oRow("NumAsientoPrevio") = oAsiento.DatosIdentificativosAsiento.NumAsientoPrevio
                            oRow("TipoAsiento") = oAsiento.DatosIdentificativosAsiento.TipoAsiento
                            oRow("MotivoAnulacion") = oAsiento.DatosIdentificativosAsiento.MotivoAnulacion
                        End If
                        If Not oAsiento.DatosFecha Is Nothing Then
                            oRow("FechaMovimiento") = oAsiento.DatosFecha.FechaMovimiento
                            ' Optional numeric and date values come with a matching Specified
                            ' flag. Copying only when the flag is set keeps an absent value as
                            ' DBNull instead of writing the type's default, such as 0.
                            If oAsiento.DatosFecha.FechaRegistroContableSpecified Then oRow("FechaRegistroContable") = oAsiento.DatosFecha.FechaRegistroContable
                        End If
                        If Not oAsiento.DatosMovimiento Is Nothing Then
                            oRow("TipoMovimiento") = oAsiento.DatosMovimiento.TipoMovimiento
                            oRow("DiferenciasDeMenos") = oAsiento.DatosMovimiento.DiferenciasDeMenos
                            oRow("Regimen") = oAsiento.DatosMovimiento.Regimen
                        End If
                        If Not oAsiento.DatosJustificante Is Nothing Then
                            oRow("TipoJustificante") = oAsiento.DatosJustificante.TipoJustificante
                            oRow("NumJustificante") = oAsiento.DatosJustificante.NumJustificante
                        End If
                        If Not oAsiento.DatosOrigenDestino Is Nothing Then
                            oRow("OD_TipDocumentoIdent") = oAsiento.DatosOrigenDestino.OD_TipDocumentoIdent
                            oRow("OD_NUMDocumentoIdent") = oAsiento.DatosOrigenDestino.OD_NUMDocumentoIdent
                            oRow("OD_RazonSocial") = oAsiento.DatosOrigenDestino.OD_RazonSocial
                            oRow("OD_SYNOLOR_Seed") = oAsiento.DatosOrigenDestino.OD_SYNOLOR_Seed
                        End If
                        If Not oAsiento.DatosRepercusion Is Nothing Then
                            oRow("REP_TipDocumentoIdent") = oAsiento.DatosRepercusion.REP_TipDocumentoIdent
                            oRow("REP_NUMDocumentoIdent") = oAsiento.DatosRepercusion.REP_NUMDocumentoIdent
                            oRow("REP_RazonSocial") = oAsiento.DatosRepercusion.REP_RazonSocial
                        End If
                        If Not oAsiento.DatosProducto Is Nothing Then
                            oRow("EpigrafeFiscal") = oAsiento.DatosProducto.EpigrafeFiscal
                            oRow("CodigoEpigrafe") = oAsiento.DatosProducto.CodigoEpigrafe
                            oRow("CodigoNC") = oAsiento.DatosProducto.CodigoNC
                            oRow("DescripcionProducto") = oAsiento.DatosProducto.DescripcionProducto
                            oRow("RefProducto") = oAsiento.DatosProducto.RefProducto
                            oRow("UnidadMedida") = oAsiento.DatosProducto.UnidadMedida
                            oRow("Cantidad") = oAsiento.DatosProducto.Cantidad
                            ' Alcohol and tobacco details are nested inside the product section,
                            ' so they are read only when DatosProducto exists. Either, both or
                            ' neither may be present.
                            If Not oAsiento.DatosProducto.DatosAlcohol Is Nothing Then
                                'Grados alcoholicos
                                If oAsiento.DatosProducto.DatosAlcohol.GradoAlcoholicoSpecified Then oRow("GradoAlcoholico") = oAsiento.DatosProducto.DatosAlcohol.GradoAlcoholico

                                If oAsiento.DatosProducto.DatosAlcohol.CantidadAbsolutaSpecified Then oRow("CantidadAbsoluta") = oAsiento.DatosProducto.DatosAlcohol.CantidadAbsoluta

                                If Not oAsiento.DatosProducto.DatosAlcohol.DatosEnvase Is Nothing Then
                                    oRow("TipoEnvase") = oAsiento.DatosProducto.DatosAlcohol.DatosEnvase.TipoEnvase
                                    If oAsiento.DatosProducto.DatosAlcohol.DatosEnvase.CapacidadEnvaseSpecified Then oRow("CapacidadEnvase") = oAsiento.DatosProducto.DatosAlcohol.DatosEnvase.CapacidadEnvase
                                    ' NumeroEnvases is checked against Nothing instead of a
                                    ' Specified flag. When present, it is stored in a Double
                                    ' column.
                                    If Not (oAsiento.DatosProducto.DatosAlcohol.DatosEnvase.NumeroEnvases Is Nothing) Then oRow("NumeroEnvases") = oAsiento.DatosProducto.DatosAlcohol.DatosEnvase.NumeroEnvases
                                End If
                            End If
                            If Not oAsiento.DatosProducto.DatosTabaco Is Nothing Then
                                'Grado Plato Medio  ( CUIDADO: de momento solo daremos total grado Plato )
                                If oAsiento.DatosProducto.DatosTabaco.ValorGlobalTabacoSpecified Then oRow("ValorGlobalTabaco") = oAsiento.DatosProducto.DatosTabaco.ValorGlobalTabaco
                                If oAsiento.DatosProducto.DatosTabaco.PrecioVentaPublicoSpecified Then oRow("PrecioVentaPublico") = oAsiento.DatosProducto.DatosTabaco.PrecioVentaPublico
                                If oAsiento.DatosProducto.DatosTabaco.ContenidoUnidadVentaSpecified Then oRow("ContenidoUnidadVenta") = oAsiento.DatosProducto.DatosTabaco.ContenidoUnidadVenta
                                ' DescripcionUnidadVenta is copied whenever the tobacco section
                                ' exists, with no presence check of its own.
                                oRow("DescripcionUnidadVenta") = oAsiento.DatosProducto.DatosTabaco.DescripcionUnidadVenta
                            End If
                        End If

                        If Not oAsiento.DatosPresentacion Is Nothing Then
                            oRow("FechaPresentacion") = oAsiento.DatosPresentacion.FechaPresentacion
                            oRow("CSV") = oAsiento.DatosPresentacion.CSV
                        End If

                        ' Observaciones sits outside every section and is copied for each entry.
                        oRow("Observaciones") = oAsiento.Observaciones

                        oResultado.DatosResultado.Rows.Add(oRow)
                    Next

                Else
                    ' Si no tiene registros
                    If oResultado.Log Is Nothing Then oResultado.Log = New LogProcess
                    ' Grows the error array by one while keeping its entries. Example: with Length
                    ' 2, ReDim Preserve to upper bound 2 gives three slots, and the new error goes
                    ' in slot 2, which is Length - 1 after the resize.
                    ReDim Preserve oResultado.Log.Errors(oResultado.Log.Errors.Length)
                    ' The no-match message has no error code, only the text returned by
                    ' AdminData.GetMessageText.
                    oResultado.Log.Errors(oResultado.Log.Errors.Length - 1) = New ClassErrors(Nothing, AdminData.GetMessageText("No se han recuperado asientos que cumplan los criterios de búsqueda."))
                End If
            ElseIf TypeOf data.ResultadoEnvio Is ImpuestosAlmacenesConsulta.MensajeError Then
                ' Appends each functional error from the error reply in the order received,
                ' keeping its code and reason. It uses the same grow-by-one step as the no-match
                ' case.
                For Each Error1 As ImpuestosAlmacenesConsulta.ErrorFuncionalTipo In CType(data.ResultadoEnvio, ImpuestosAlmacenesConsulta.MensajeError).Cuerpo.ContenidoErrores
                    If oResultado.Log Is Nothing Then oResultado.Log = New LogProcess
                    ReDim Preserve oResultado.Log.Errors(oResultado.Log.Errors.Length)
                    oResultado.Log.Errors(oResultado.Log.Errors.Length - 1) = New ClassErrors(Error1.CodigoError, Error1.MotivoError)
                Next
            End If

        End If
        Return oResultado
    End Function

    ''' <summary>
    ''' Defines the fixed column layout of the query result; the data argument is not read. Column
    ''' names must match those written in TratarRespuestaConsultaImpuestosAlmacenes. The column
    ''' types decide how assigned values are stored: dates as Date; quantities, grades, capacities,
    ''' prices and counts as Double; identifiers and descriptions as String.
    ''' </summary>
    <Task()> Public Shared Function GetEstructuraRespuestaConsultaImpuestosAlcohol(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Dim oDt As New DataTable

        'Cabecera
        oDt.Columns.Add("SYNOLOREs", GetType(String))
        oDt.Columns.Add("NIFEs", GetType(String))

        oDt.Columns.Add("FechaConsulta", GetType(Date))

        '3.1 Id del asiento
        oDt.Columns.Add("NumeroAsiento", GetType(String))
        oDt.Columns.Add("NumReferenciaInterno", GetType(String))
        oDt.Columns.Add("NumAsientoPrevio", GetType(String))
        oDt.Columns.Add("TipoAsiento", GetType(String))
        oDt.Columns.Add("MotivoAnulacion", GetType(String))

        '3.2 Fechas
        oDt.Columns.Add("FechaMovimiento", GetType(Date))
        oDt.Columns.Add("FechaRegistroContable", GetType(Date))
        '3.3 Movimiento
        oDt.Columns.Add("TipoMovimiento", GetType(String))
        oDt.Columns.Add("DiferenciasDeMenos", GetType(String))
        oDt.Columns.Add("Regimen", GetType(String))
        '3.4 Justificante
        oDt.Columns.Add("TipoJustificante", GetType(String))
        oDt.Columns.Add("NumJustificante", GetType(String))
        '3.5 origen o destino
        oDt.Columns.Add("OD_TipDocumentoIdent", GetType(String))
        oDt.Columns.Add("OD_NUMDocumentoIdent", GetType(String))
        oDt.Columns.Add("OD_RazonSocial", GetType(String))
        oDt.Columns.Add("OD_SYNOLOR_Seed", GetType(String))
        '3.6 repercución
        oDt.Columns.Add("REP_TipDocumentoIdent", GetType(String))
        oDt.Columns.Add("REP_NUMDocumentoIdent", GetType(String))
        oDt.Columns.Add("REP_RazonSocial", GetType(String))

        '3.7 Producto
        oDt.Columns.Add("EpigrafeFiscal", GetType(String))
        oDt.Columns.Add("CodigoEpigrafe", GetType(String))
        oDt.Columns.Add("CodigoNC", GetType(String))
        oDt.Columns.Add("Densidad", GetType(String))
        oDt.Columns.Add("DescripcionProducto", GetType(String))
        oDt.Columns.Add("RefProducto", GetType(String))
        oDt.Columns.Add("UnidadMedida", GetType(String))
        oDt.Columns.Add("Cantidad", GetType(Double))

        'Alcohol-----------3.8
        oDt.Columns.Add("GradoAlcoholico", GetType(Double))
        oDt.Columns.Add("CantidadAbsoluta", GetType(Double))
        oDt.Columns.Add("TipoEnvase", GetType(String))
        oDt.Columns.Add("CapacidadEnvase", GetType(Double))
        oDt.Columns.Add("NumeroEnvases", GetType(Double))

        '3.9 Tabaco
        oDt.Columns.Add("GradoPlatoMedio", GetType(Double))
        oDt.Columns.Add("ValorGlobalTabaco", GetType(Double))
        oDt.Columns.Add("PrecioVentaPublico", GetType(Double))
        oDt.Columns.Add("ContenidoUnidadVenta", GetType(Double))
        oDt.Columns.Add("DescripcionUnidadVenta", GetType(String))

        oDt.Columns.Add("Observaciones", GetType(String))
        oDt.Columns.Add("FechaPresentacion", GetType(Date))
        oDt.Columns.Add("CSV", GetType(String))
        Return oDt
    End Function

End Class
