' Builds the outgoing query message for alcohol excise ledger entries, then turns the reply into a
' result table or a list of log errors. PrepararMensajeConsultaImpuestosAlcohol puts together a
' header and a body. The body passes each filter block to its own task, and every task runs
' through ProcessServer.ExecuteTask with the same data and services. Each filter builder returns
' Nothing when its inputs are empty, so objects exist only for the criteria the caller filled in.
' TratarRespuestaConsultaImpuestosAlcohol first stores the reply file name on the matching control
' row. It then either flattens each returned entry into a row shaped by
' GetEstructuraRespuestaConsultaImpuestosAlcohol or appends errors to the result log.
Option Compare Text

Imports Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlcoholConsulta
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General

''' <summary>
''' The class has only shared task functions and no fields, so calls share nothing except their
''' arguments and what TratarRespuestaConsultaImpuestosAlcohol writes through the database.
''' </summary>
Public Class BdgSilicieConsultaImpuestosAlcohol


#Region "Preparar Mensaje"


    ''' <summary>
    ''' The header and body are built by separate tasks from the same input, and the two do not
    ''' depend on each other. The message Id is copied out of the finished header.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeConsultaImpuestosAlcohol(ByVal data As DataConsulta, ByVal services As ServiceProvider) As IESA2V1Ent
        Dim objMsg As New IESA2V1Ent()

        objMsg.Cabecera = ProcessServer.ExecuteTask(Of DataConsultaAsientos, CabeceraMensajeType)(AddressOf GetCabeceraMensaje, data, services)
        ' This line reads Cabecera, so the header must already be assigned by the line above. The
        ' result is that the message Id and the header's IdentificadorMensaje are always the same
        ' string.
        objMsg.Id = objMsg.Cabecera.IdentificadorMensaje
        objMsg.Cuerpo = ProcessServer.ExecuteTask(Of DataConsultaAsientos, CuerpoConsultaTyPe)(AddressOf GetCuerpoMensaje, data, services)
        Return objMsg

    End Function


#Region "Preparar cabecera"

    ''' <summary>
    ''' Only the establishment code and tax identifier come from data; services is not read. The
    ''' establishment block is filled before it is attached to the header.
    ''' </summary>
    <Task()> Public Shared Function GetCabeceraMensaje(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As CabeceraMensajeType
        Dim objCabecera As CabeceraMensajeType

        Dim objDatosEstablecimiento As New DatosEstablecimientoType
        objDatosEstablecimiento.SYNOLOREs = data.Caees
        objDatosEstablecimiento.NIFEs = data.Nifees

        objCabecera = New CabeceraMensajeType
        ' NewGuid returns a fresh random identifier on every call. Building a header twice for the
        ' same query therefore gives two different message identifiers.
        objCabecera.IdentificadorMensaje = System.Guid.NewGuid.ToString()
        objCabecera.DatosEstablecimiento = objDatosEstablecimiento

        Return objCabecera
    End Function

#End Region

#Region "Preparar Cuerpo Mensaje"

    ''' <summary>
    ''' The body always receives a pagination key, while each section of the filter may come back
    ''' Nothing, depending on which criteria the caller supplied.
    ''' </summary>
    <Task()> Public Shared Function GetCuerpoMensaje(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As CuerpoConsultaTyPe
        Dim objCuerpo As New CuerpoConsultaTyPe
        objCuerpo.ClavePaginacion = ProcessServer.ExecuteTask(Of DataConsultaAsientos, CuerpoConsultaTyPeClavePaginacion)(AddressOf GetClavePaginacion, data, services)
        objCuerpo.Filtro = ProcessServer.ExecuteTask(Of DataConsultaAsientos, CuerpoConsultaTyPeFiltro)(AddressOf GetFiltro, data, services)
        Return objCuerpo
    End Function

#Region "Preparar Clave Paginacion"

    <Task()> Public Shared Function GetClavePaginacion(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As CuerpoConsultaTyPeClavePaginacion
        Dim objClavePaginacion As New CuerpoConsultaTyPeClavePaginacion
        ' The page number is fixed at 1 and ignores data, so every request built here asks for the
        ' first page of results.
        objClavePaginacion.Pagina = 1
        Return objClavePaginacion
    End Function

#End Region

#Region "Filtro"

    <Task()> Public Shared Function GetFiltro(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As CuerpoConsultaTyPeFiltro
        'Distribuimos los datos de búsqueda entre los diferentes apartados del modelo
        Dim objFiltro As CuerpoConsultaTyPeFiltro = Nothing
        ' Each of the five sections is built by its own task and may be Nothing. A query with no
        ' criteria at all still returns a Filtro object, but every section in it is empty.
        objFiltro = New CuerpoConsultaTyPeFiltro
        objFiltro.DatosProductoConsulta = ProcessServer.ExecuteTask(Of DataConsultaAsientos, CuerpoConsultaTyPeFiltroDatosProductoConsulta)(AddressOf GetDatosProductoConsulta, data, services)
        objFiltro.DatosMovimiento = ProcessServer.ExecuteTask(Of DataConsultaAsientos, CuerpoConsultaTyPeFiltroDatosMovimiento)(AddressOf GetDatosMovimiento, data, services)
        objFiltro.DatosJustificante = ProcessServer.ExecuteTask(Of DataConsultaAsientos, CuerpoConsultaTyPeFiltroDatosJustificante)(AddressOf GetDatosJustificante, data, services)
        objFiltro.DatosIdentificativosAsiento = ProcessServer.ExecuteTask(Of DataConsultaAsientos, CuerpoConsultaTyPeFiltroDatosIdentificativosAsiento)(AddressOf GetDatosIdentificativosAsiento, data, services)
        objFiltro.FiltroFecha = ProcessServer.ExecuteTask(Of DataConsultaAsientos, CuerpoConsultaTyPeFiltroFiltroFecha)(AddressOf GetFiltroFecha, data, services)

        Return objFiltro
    End Function


    <Task()> Public Shared Function GetDatosProductoConsulta(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As CuerpoConsultaTyPeFiltroDatosProductoConsulta
        Dim objDatosproductoConsulta As CuerpoConsultaTyPeFiltroDatosProductoConsulta = Nothing
        ' The product section is created only if at least one of the five product fields has a
        ' nonzero Length; otherwise the function returns Nothing. Each field is then copied on its
        ' own. For example, a query with only CodigoNC set produces an object whose other four
        ' properties keep their defaults.
        If (Length(data.Epigrafe) <> 0 OrElse Length(data.CodigoEpigrafe) <> 0) OrElse Length(data.Clave) <> 0 _
            OrElse Length(data.CodigoNC) <> 0 OrElse Length(data.RefProducto) <> 0 Then

            objDatosproductoConsulta = New CuerpoConsultaTyPeFiltroDatosProductoConsulta

            If Length(data.Epigrafe) <> 0 Then
                objDatosproductoConsulta.EpigrafeFiscal = data.Epigrafe
            End If
            If Length(data.CodigoEpigrafe) <> 0 Then
                objDatosproductoConsulta.CodigoEpigrafe = data.CodigoEpigrafe
            End If

            If Length(data.Clave) <> 0 Then
                objDatosproductoConsulta.Clave = data.Clave
            End If

            If Length(data.CodigoNC) <> 0 Then
                objDatosproductoConsulta.CodigoNC = data.CodigoNC
            End If

            If Length(data.RefProducto) <> 0 Then
                objDatosproductoConsulta.RefProducto = data.RefProducto
            End If

        End If
        Return objDatosproductoConsulta
    End Function


    <Task()> Public Shared Function GetDatosMovimiento(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As CuerpoConsultaTyPeFiltroDatosMovimiento
        Dim objDatosMovimiento As CuerpoConsultaTyPeFiltroDatosMovimiento = Nothing
        ' TipoMovimiento is the only criterion in the movement section, so the section exists
        ' exactly when that field has a nonzero Length.
        If Length(data.TipoMovimiento) <> 0 Then
            objDatosMovimiento = New CuerpoConsultaTyPeFiltroDatosMovimiento
            objDatosMovimiento.TipoMovimiento = data.TipoMovimiento
        End If
        Return objDatosMovimiento
    End Function

    <Task()> Public Shared Function GetDatosJustificante(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As CuerpoConsultaTyPeFiltroDatosJustificante
        Dim objDatosJustificante As CuerpoConsultaTyPeFiltroDatosJustificante = Nothing
        ' This follows the same rule as the movement section: the justificante block exists only
        ' when NumJustificante has content.
        If Length(data.NumJustificante) <> 0 Then
            objDatosJustificante = New CuerpoConsultaTyPeFiltroDatosJustificante
            objDatosJustificante.NumJustificante = data.NumJustificante
        End If
        Return objDatosJustificante
    End Function

    <Task()> Public Shared Function GetDatosIdentificativosAsiento(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As CuerpoConsultaTyPeFiltroDatosIdentificativosAsiento
        Dim objDatosIdentificativosAsiento As CuerpoConsultaTyPeFiltroDatosIdentificativosAsiento = Nothing
        ' This uses the same two-stage pattern as the product section, over three entry
        ' identifiers. The object is created if any of them has content, and then each identifier
        ' that has content is copied.
        If Length(data.NumeroAsiento) <> 0 OrElse Length(data.NumReferenciaInterno) <> 0 _
            OrElse Length(data.TipoAsiento) <> 0 Then
            objDatosIdentificativosAsiento = New CuerpoConsultaTyPeFiltroDatosIdentificativosAsiento

            If Length(data.NumeroAsiento) <> 0 Then
                objDatosIdentificativosAsiento.NumeroAsiento = data.NumeroAsiento
            End If

            If Length(data.NumReferenciaInterno) <> 0 Then
                objDatosIdentificativosAsiento.NumReferenciaInterno = data.NumReferenciaInterno
            End If

            If Length(data.TipoAsiento) <> 0 Then
                objDatosIdentificativosAsiento.TipoAsiento = data.TipoAsiento
            End If

        End If
        Return objDatosIdentificativosAsiento
    End Function

    <Task()> Public Shared Function GetFiltroFecha(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As CuerpoConsultaTyPeFiltroFiltroFecha
        Dim objFiltroFecha As CuerpoConsultaTyPeFiltroFiltroFecha = Nothing

        ' The outer check ORs all six nullable bounds, so the date block is created when any
        ' single bound is set. Each nested builder then repeats the check for its own pair. For
        ' example, with only FechaRegistroHasta set, FechaMovimiento and FechaPresentacion come
        ' back Nothing, and FechaRegistroContable carries only FecRegHasta.
        If data.FechaMovimientoDesde.HasValue OrElse data.FechaMovimientoHasta.HasValue _
            OrElse data.FechaRegistroDesde.HasValue OrElse data.FechaRegistroHasta.HasValue _
            OrElse data.FechaPresentacionDesde.HasValue OrElse data.FechaPresentacionHasta.HasValue Then
            objFiltroFecha = New CuerpoConsultaTyPeFiltroFiltroFecha

            objFiltroFecha.FechaMovimiento = ProcessServer.ExecuteTask(Of DataConsultaAsientos, CuerpoConsultaTyPeFiltroFiltroFechaFechaMovimiento)(AddressOf GetFiltroFechaMovimiento, data, services)

            objFiltroFecha.FechaRegistroContable = ProcessServer.ExecuteTask(Of DataConsultaAsientos, CuerpoConsultaTyPeFiltroFiltroFechaFechaRegistroContable)(AddressOf GetFiltroFechaRegistroContable, data, services)

            objFiltroFecha.FechaPresentacion = ProcessServer.ExecuteTask(Of DataConsultaAsientos, CuerpoConsultaTyPeFiltroFiltroFechaFechaPresentacion)(AddressOf GetFiltroFechaPresentacion, data, services)
        End If
        Return objFiltroFecha
    End Function


    <Task()> Public Shared Function GetFiltroFechaMovimiento(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As CuerpoConsultaTyPeFiltroFiltroFechaFechaMovimiento
        Dim objFiltroFechaMovimiento As CuerpoConsultaTyPeFiltroFiltroFechaFechaMovimiento = Nothing
        ' Either bound may be present alone, so an open range is allowed: only Desde gives "from"
        ' with no upper limit, and only Hasta gives no lower limit.
        If data.FechaMovimientoDesde.HasValue OrElse data.FechaMovimientoHasta.HasValue Then

            objFiltroFechaMovimiento = New CuerpoConsultaTyPeFiltroFiltroFechaFechaMovimiento

            If data.FechaMovimientoDesde.HasValue Then
                ' Formatting to yyyy-MM-dd and converting back with CDate drops the time of day. A
                ' bound carrying 18:45 becomes midnight of the same day, so the filter works on
                ' whole days.
                objFiltroFechaMovimiento.FecMovDesde = CDate(Format(data.FechaMovimientoDesde, "yyyy-MM-dd"))
            End If

            If data.FechaMovimientoHasta.HasValue Then
                objFiltroFechaMovimiento.FecMovHasta = CDate(Format(data.FechaMovimientoHasta, "yyyy-MM-dd"))
            End If

        End If
        Return objFiltroFechaMovimiento
    End Function

    <Task()> Public Shared Function GetFiltroFechaRegistroContable(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As CuerpoConsultaTyPeFiltroFiltroFechaFechaRegistroContable
        Dim objFiltroFechaRegistroContable As CuerpoConsultaTyPeFiltroFiltroFechaFechaRegistroContable = Nothing
        ' This uses the same Desde/Hasta handling and time-of-day stripping as the movement range,
        ' applied to accounting registration dates.
        If data.FechaRegistroDesde.HasValue OrElse data.FechaRegistroHasta.HasValue Then

            objFiltroFechaRegistroContable = New CuerpoConsultaTyPeFiltroFiltroFechaFechaRegistroContable

            If data.FechaRegistroDesde.HasValue Then
                objFiltroFechaRegistroContable.FecRegDesde = CDate(Format(data.FechaRegistroDesde, "yyyy-MM-dd"))
            End If

            If data.FechaRegistroHasta.HasValue Then
                objFiltroFechaRegistroContable.FecRegHasta = CDate(Format(data.FechaRegistroHasta, "yyyy-MM-dd"))
            End If

        End If

        Return objFiltroFechaRegistroContable
    End Function

    <Task()> Public Shared Function GetFiltroFechaPresentacion(ByVal data As DataConsultaAsientos, ByVal services As ServiceProvider) As CuerpoConsultaTyPeFiltroFiltroFechaFechaPresentacion
        Dim objFiltroFechaPresentacion As CuerpoConsultaTyPeFiltroFiltroFechaFechaPresentacion = Nothing
        ' This uses the same Desde/Hasta handling as the other two ranges, applied to presentation
        ' dates; each bound is copied only if it has a value.
        If data.FechaPresentacionDesde.HasValue OrElse data.FechaPresentacionHasta.HasValue Then

            objFiltroFechaPresentacion = New CuerpoConsultaTyPeFiltroFiltroFechaFechaPresentacion

            If data.FechaPresentacionDesde.HasValue Then
                objFiltroFechaPresentacion.FecPresDesde = CDate(Format(data.FechaPresentacionDesde, "yyyy-MM-dd"))
            End If

            If data.FechaPresentacionHasta.HasValue Then
                objFiltroFechaPresentacion.FecPresHasta = CDate(Format(data.FechaPresentacionHasta, "yyyy-MM-dd"))
            End If

        End If
        Return objFiltroFechaPresentacion
    End Function

#End Region

#End Region


#End Region

#Region "Tratar Respuesta"

    ''' <summary>
    ''' The steps run in a fixed order. The control record update happens first, whatever the reply
    ''' contains. Then the reply type decides whether the result gets data rows or log errors. When
    ''' ResultadoEnvio is Nothing, only the file name is stored and an empty DataConsultaResult is
    ''' returned.
    ''' </summary>
    <Task()> Public Shared Function TratarRespuestaConsultaImpuestosAlcohol(ByVal data As DataTratarRespuesta, ByVal services As ServiceProvider) As DataConsultaResult
        Dim objResultado As New DataConsultaResult

        'Se actualiza en ControlEnvio el nombre del fichero de su contestación
        Dim tbControlEnvio As DataTable = New BdgSilicieControlEnvio().Filter(New GuidFilterItem("IDControlEnvio", data.IdControlEnvio), Nothing, Nothing)
        ' If no control row matches the Guid, nothing is written. If rows are found, only the
        ' first one gets FicheroRecibido before UpdateTable persists the table.
        If tbControlEnvio.Rows.Count > 0 Then
            Dim drControlEnvio As DataRow = tbControlEnvio.Rows(0)
            drControlEnvio("FicheroRecibido") = data.NombreFicheroRespuesta
            BusinessHelper.UpdateTable(tbControlEnvio)
        End If

        ' A reply of any type other than IESA2V1Sal or MensajeError passes through both branches
        ' below. The result then stays empty apart from the file name already stored.
        If Not data.ResultadoEnvio Is Nothing Then

            'Caso de que el mensaje recibido no haya sido una descripción técnica errónea, un mensaje de tipo error
            'sino una respuesta admitida:
            If TypeOf data.ResultadoEnvio Is ImpuestosAlcoholConsulta.IESA2V1Sal Then

                'Se comprueba que de la consulta se hayan recuperado asientos
                If Not data.ResultadoEnvio.Cuerpo.Asiento Is Nothing Then


                    ' The table is created only when entries exist, so on the no-entries path this
                    ' method never assigns DatosResultado. Every column name written below must
                    ' exist in this table, because a DataRow indexer given an unknown column name
                    ' throws.
                    objResultado.DatosResultado = ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf GetEstructuraRespuestaConsultaImpuestosAlcohol, Nothing, services)

                    Dim objAsientoSA2 As ImpuestosAlcoholConsulta.AsientoCompletoSA2TyPe
                    Dim drNew As DataRow
                    ' One row is produced per returned entry, in the order the reply lists them.
                    ' The header values are repeated on each row so that every row stands on its
                    ' own.
                    For Each objAsientoSA2 In data.ResultadoEnvio.Cuerpo.Asiento

                        ' NewRow gives a detached row with the table's columns, all DBNull until
                        ' they are assigned. The row joins the table only at Rows.Add.
                        drNew = objResultado.DatosResultado.NewRow

                        'CABECERA
                        drNew("SYNOLOREs") = data.ResultadoEnvio.Cabecera.DatosEstablecimiento.SYNOLOREs
                        drNew("NIFEs") = data.ResultadoEnvio.Cabecera.DatosEstablecimiento.NIFEs
                        drNew("FechaConsulta") = data.ResultadoEnvio.Cabecera.FechaConsulta


                        'CUERPO
                        If Not objAsientoSA2.DatosIdentificativosAsiento Is Nothing Then
                            ' Each section is guarded by a Nothing check. An absent section
                            ' therefore leaves its columns DBNull instead of failing on a member
                            ' access.
                            drNew("NumeroAsiento") = objAsientoSA2.DatosIdentificativosAsiento.NumeroAsiento
                            drNew("NumReferenciaInterno") = objAsientoSA2.DatosIdentificativosAsiento.NumReferenciaInterno
                            drNew("NumAsientoPrevio") = objAsientoSA2.DatosIdentificativosAsiento.NumAsientoPrevio
                            drNew("TipoAsiento") = objAsientoSA2.DatosIdentificativosAsiento.TipoAsiento
                            drNew("MotivoAnulacion") = objAsientoSA2.DatosIdentificativosAsiento.MotivoAnulacion
                        End If
                        If Not objAsientoSA2.DatosFecha Is Nothing Then
                            drNew("FechaMovimiento") = objAsientoSA2.DatosFecha.FechaMovimiento
                            ' The Specified flag shows whether the optional value arrived. Copying
                            ' only when it is set keeps the column DBNull instead of storing the
                            ' type's default, such as zero.
                            If objAsientoSA2.DatosFecha.FechaRegistroContableSpecified Then
                                drNew("FechaRegistroContable") = objAsientoSA2.DatosFecha.FechaRegistroContable
                            End If

                        End If
                        If Not objAsientoSA2.DatosMovimiento Is Nothing Then
                            drNew("TipoMovimiento") = objAsientoSA2.DatosMovimiento.TipoMovimiento
                            drNew("DiferenciasDeMenos") = objAsientoSA2.DatosMovimiento.DiferenciasDeMenos
                            drNew("Regimen") = objAsientoSA2.DatosMovimiento.Regimen
                        End If
                        If Not objAsientoSA2.DatosOpeTransformacion Is Nothing Then
                            drNew("TipoOpTransformacion") = objAsientoSA2.DatosOpeTransformacion.TipoOpTransformacion
                            drNew("NumOpTransformacion") = objAsientoSA2.DatosOpeTransformacion.NumOpTransformacion
                            drNew("UniProcFracCodigo") = objAsientoSA2.DatosOpeTransformacion.UniProcFracCodigo
                            drNew("UniProcFracDescripcion") = objAsientoSA2.DatosOpeTransformacion.UniProcFracDescripcion
                        End If
                        If Not objAsientoSA2.DatosJustificante Is Nothing Then
                            drNew("TipoJustificante") = objAsientoSA2.DatosJustificante.TipoJustificante
                            drNew("NumJustificante") = objAsientoSA2.DatosJustificante.NumJustificante
                        End If
                        If Not objAsientoSA2.DatosOrigenDestino Is Nothing Then
                            drNew("OD_SYNOLOR_Seed") = objAsientoSA2.DatosOrigenDestino.OD_SYNOLOR_Seed
                            drNew("OD_TipDocumentoIdent") = objAsientoSA2.DatosOrigenDestino.OD_TipDocumentoIdent
                            drNew("OD_NUMDocumentoIdent") = objAsientoSA2.DatosOrigenDestino.OD_NUMDocumentoIdent
                            drNew("OD_RazonSocial") = objAsientoSA2.DatosOrigenDestino.OD_RazonSocial
                        End If
                        If Not objAsientoSA2.DatosRepercusion Is Nothing Then
                            drNew("REP_TipDocumentoIdent") = objAsientoSA2.DatosRepercusion.REP_TipDocumentoIdent
                            drNew("REP_NUMDocumentoIdent") = objAsientoSA2.DatosRepercusion.REP_NUMDocumentoIdent
                            drNew("REP_RazonSocial") = objAsientoSA2.DatosRepercusion.REP_RazonSocial
                        End If

                        If Not objAsientoSA2.DatosProducto Is Nothing Then
                            ' Identification fields of the product are copied directly, while
                            ' Densidad is copied only when its Specified flag is set.
                            drNew("EpigrafeFiscal") = objAsientoSA2.DatosProducto.EpigrafeFiscal
                            drNew("CodigoEpigrafe") = objAsientoSA2.DatosProducto.CodigoEpigrafe
                            drNew("Clave") = objAsientoSA2.DatosProducto.Clave
                            drNew("CodigoNC") = objAsientoSA2.DatosProducto.CodigoNC
                            If objAsientoSA2.DatosProducto.DensidadSpecified Then
                                drNew("Densidad") = objAsientoSA2.DatosProducto.Densidad
                            End If
                            drNew("DescripcionProducto") = objAsientoSA2.DatosProducto.DescripcionProducto
                            drNew("RefProducto") = objAsientoSA2.DatosProducto.RefProducto
                            drNew("UnidadMedida") = objAsientoSA2.DatosProducto.UnidadMedida
                            drNew("Cantidad") = objAsientoSA2.DatosProducto.Cantidad

                            ' Alcohol data sits inside the product section, so it is reached only
                            ' when DatosProducto is present. Within it, the beer, vinegar and
                            ' container blocks are each optional and checked separately.
                            If Not objAsientoSA2.DatosProducto.DatosAlcohol Is Nothing Then
                                If objAsientoSA2.DatosProducto.DatosAlcohol.GradoAlcoholicoSpecified Then
                                    drNew("GradoAlcoholico") = objAsientoSA2.DatosProducto.DatosAlcohol.GradoAlcoholico
                                End If

                                If objAsientoSA2.DatosProducto.DatosAlcohol.CantidadAbsolutaSpecified Then
                                    drNew("CantidadAbsoluta") = objAsientoSA2.DatosProducto.DatosAlcohol.CantidadAbsoluta
                                End If

                                If Not objAsientoSA2.DatosProducto.DatosAlcohol.DatosCerveza Is Nothing Then
                                    If objAsientoSA2.DatosProducto.DatosAlcohol.DatosCerveza.ExtractoPorcentajeSpecified Then
                                        drNew("ExtractoPorcentaje") = objAsientoSA2.DatosProducto.DatosAlcohol.DatosCerveza.ExtractoPorcentaje
                                    End If
                                    If objAsientoSA2.DatosProducto.DatosAlcohol.DatosCerveza.ExtractoKGSpecified Then
                                        drNew("ExtractoKG") = objAsientoSA2.DatosProducto.DatosAlcohol.DatosCerveza.ExtractoKG
                                    End If
                                    If objAsientoSA2.DatosProducto.DatosAlcohol.DatosCerveza.GradoPlatoMedioSpecified Then
                                        drNew("GradoPlatoMedio") = objAsientoSA2.DatosProducto.DatosAlcohol.DatosCerveza.GradoPlatoMedio
                                    End If
                                End If

                                If Not objAsientoSA2.DatosProducto.DatosAlcohol.DatosVinagre Is Nothing Then
                                    ' GradoAcetico has no Specified check, so it is written
                                    ' whenever the vinegar block exists.
                                    drNew("GradoAcetico") = objAsientoSA2.DatosProducto.DatosAlcohol.DatosVinagre.GradoAcetico
                                End If

                                If Not objAsientoSA2.DatosProducto.DatosAlcohol.DatosEnvase Is Nothing Then
                                    drNew("TipoEnvase") = objAsientoSA2.DatosProducto.DatosAlcohol.DatosEnvase.TipoEnvase
                                    If objAsientoSA2.DatosProducto.DatosAlcohol.DatosEnvase.CapacidadEnvaseSpecified Then
                                        drNew("CapacidadEnvase") = objAsientoSA2.DatosProducto.DatosAlcohol.DatosEnvase.CapacidadEnvase
                                    End If
                                    ' NumeroEnvases is tested against Nothing rather than a
                                    ' Specified flag, and is copied whenever the container block
                                    ' carries it.
                                    If Not objAsientoSA2.DatosProducto.DatosAlcohol.DatosEnvase.NumeroEnvases Is Nothing Then
                                        drNew("NumeroEnvases") = objAsientoSA2.DatosProducto.DatosAlcohol.DatosEnvase.NumeroEnvases
                                    End If
                                End If
                            End If
                        End If

                        If Not objAsientoSA2.DatosPresentacion Is Nothing Then
                            ' The presentation date and CSV come from their own optional block,
                            ' independent of the date filters used in the request.
                            drNew("FechaPresentacion") = objAsientoSA2.DatosPresentacion.FechaPresentacion
                            drNew("CSV") = objAsientoSA2.DatosPresentacion.CSV
                        End If

                        ' Observaciones belongs directly to the entry, so it is copied outside any
                        ' section guard.
                        drNew("Observaciones") = objAsientoSA2.Observaciones

                        objResultado.DatosResultado.Rows.Add(drNew)

                    Next

                Else

                    ' The log is created on demand. The Errors array then grows by one and the new
                    ' last slot is filled. For example, with 2 existing errors, ReDim Preserve to
                    ' upper bound 2 gives 3 slots, and index 2 receives the message text from
                    ' AdminData.GetMessageText.
                    If objResultado.Log Is Nothing Then objResultado.Log = New LogProcess
                    ReDim Preserve objResultado.Log.Errors(objResultado.Log.Errors.Length)
                    objResultado.Log.Errors(objResultado.Log.Errors.Length - 1) = _
                        New ClassErrors(Nothing, AdminData.GetMessageText("No se han recuperado asientos que cumplan los criterios de búsqueda."))

                End If

            ElseIf TypeOf data.ResultadoEnvio Is ImpuestosAlcoholConsulta.MensajeError Then

                'Hay error
                Dim objError As ImpuestosAlcoholConsulta.ErrorFuncionalTipo
                ' Each functional error becomes one log entry carrying its CodigoError and
                ' MotivoError, appended in the reply's order with the same grow-by-one step.
                ' Because Log is created inside the loop, an empty error list leaves Log as
                ' Nothing.
                For Each objError In CType(data.ResultadoEnvio, ImpuestosAlcoholConsulta.MensajeError).Cuerpo.ContenidoErrores
                    If objResultado.Log Is Nothing Then objResultado.Log = New LogProcess


                    ReDim Preserve objResultado.Log.Errors(objResultado.Log.Errors.Length)
                    objResultado.Log.Errors(objResultado.Log.Errors.Length - 1) = _
                        New ClassErrors(objError.CodigoError, objError.MotivoError)

                Next

            End If

        End If

        Return objResultado

    End Function

    ''' <summary>
    ''' This defines the result table's shape; data and services are not read, which is why the
    ''' caller passes Nothing. The column order here differs from the order in which
    ''' TratarRespuestaConsultaImpuestosAlcohol fills them, which does no harm because rows are
    ''' filled by name.
    ''' </summary>
    <Task()> Public Shared Function GetEstructuraRespuestaConsultaImpuestosAlcohol(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Dim dtResultado As New DataTable
        'CABECERA
        dtResultado.Columns.Add("NIFEs", GetType(String))
        dtResultado.Columns.Add("SYNOLOREs", GetType(String))
        ' The date columns are typed Date, so the values assigned to them in the reply loop must
        ' convert to Date.
        dtResultado.Columns.Add("FechaConsulta", GetType(Date))
        'CUERPO
        dtResultado.Columns.Add("NumeroAsiento", GetType(String))
        dtResultado.Columns.Add("NumReferenciaInterno", GetType(String))
        dtResultado.Columns.Add("NumAsientoPrevio", GetType(String))
        dtResultado.Columns.Add("TipoAsiento", GetType(String))
        dtResultado.Columns.Add("MotivoAnulacion", GetType(String))
        dtResultado.Columns.Add("FechaMovimiento", GetType(Date))
        dtResultado.Columns.Add("FechaRegistroContable", GetType(Date))
        dtResultado.Columns.Add("TipoMovimiento", GetType(String))
        dtResultado.Columns.Add("DiferenciasDeMenos", GetType(String))
        dtResultado.Columns.Add("Regimen", GetType(String))
        dtResultado.Columns.Add("TipoOpTransformacion", GetType(String))
        dtResultado.Columns.Add("NumOpTransformacion", GetType(String))
        dtResultado.Columns.Add("UniProcFracCodigo", GetType(String))
        dtResultado.Columns.Add("UniProcFracDescripcion", GetType(String))
        dtResultado.Columns.Add("TipoJustificante", GetType(String))
        dtResultado.Columns.Add("NumJustificante", GetType(String))
        dtResultado.Columns.Add("OD_TipDocumentoIdent", GetType(String))
        dtResultado.Columns.Add("OD_NUMDocumentoIdent", GetType(String))
        dtResultado.Columns.Add("OD_RazonSocial", GetType(String))
        dtResultado.Columns.Add("OD_SYNOLOR_Seed", GetType(String))
        dtResultado.Columns.Add("REP_TipDocumentoIdent", GetType(String))
        dtResultado.Columns.Add("REP_NUMDocumentoIdent", GetType(String))
        dtResultado.Columns.Add("REP_RazonSocial", GetType(String))
        dtResultado.Columns.Add("EpigrafeFiscal", GetType(String))
        dtResultado.Columns.Add("CodigoEpigrafe", GetType(String))
        dtResultado.Columns.Add("CodigoNC", GetType(String))
        dtResultado.Columns.Add("Clave", GetType(String))
        dtResultado.Columns.Add("Densidad", GetType(String))
        dtResultado.Columns.Add("DescripcionProducto", GetType(String))
        dtResultado.Columns.Add("RefProducto", GetType(String))
        dtResultado.Columns.Add("UnidadMedida", GetType(String))
        ' Quantities and measures are Double columns. Those filled only under a Specified or
        ' Nothing check stay DBNull when the reply leaves them out.
        dtResultado.Columns.Add("Cantidad", GetType(Double))
        dtResultado.Columns.Add("CantidadAbsoluta", GetType(Double))
        dtResultado.Columns.Add("GradoAlcoholico", GetType(Double))
        dtResultado.Columns.Add("ExtractoKG", GetType(Double))
        dtResultado.Columns.Add("ExtractoPorcentaje", GetType(Double))
        dtResultado.Columns.Add("GradoPlatoMedio", GetType(Double))
        dtResultado.Columns.Add("TipoEnvase", GetType(String))
        dtResultado.Columns.Add("NumeroEnvases", GetType(Double))
        dtResultado.Columns.Add("CapacidadEnvase", GetType(Double))
        dtResultado.Columns.Add("GradoAcetico", GetType(Double))
        dtResultado.Columns.Add("FechaPresentacion", GetType(Date))
        dtResultado.Columns.Add("CSV", GetType(String))
        ' Adding a new reply field takes a column here and a matching assignment in the row loop,
        ' and the two names must match.
        dtResultado.Columns.Add("Observaciones", GetType(String))

        Return dtResultado
    End Function

#End Region

End Class
