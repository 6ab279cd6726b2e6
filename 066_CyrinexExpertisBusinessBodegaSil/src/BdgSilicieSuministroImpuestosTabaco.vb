' Builds outgoing tobacco-tax messages from stored entry rows and records the reply to such a
' message in the send-control tables and on the entries. PrepararMensajeSuministroAsientoContable
' loads the requested entries, checks them, and groups them by establishment pair. For each group
' it builds a header with GetCabeceraMensaje and a body with GetCuerpoMensaje, which fills each
' entry through the GetDatos* section builders. Each result takes the LogProcess registered in
' services, and a fresh LogProcess is then registered for the next group.
' TratarRespuestaSuministroImpuestosTabaco writes a reply into the control row, new control lines
' and the entries, and saves them in one transaction. Option Compare Text makes the string
' equality tests in the row filters case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosTabacoSuministro
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class BdgSilicieSuministroImpuestosTabaco
#Region "Envío del Mensaje"
    ''' <summary>
    ''' Returns one result per establishment group, each pairing its message with the IDs of the
    ''' entries that went into the body. Nothing is returned, rather than an empty array, when the
    ''' input is missing or empty, when no entry rows are found, or when the duplicate check returns
    ''' False.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeSuministroAsientoContable(ByVal data As DataAsientoEnvio, ByVal services As ServiceProvider) As DataSuministroImpuestosTabacoResult()

        Dim result() As DataSuministroImpuestosTabacoResult
        ' Result has not been assigned yet, so Exit Function here gives the caller Nothing.
        If data Is Nothing OrElse data.IDAsientos Is Nothing OrElse data.IDAsientos.Count() = 0 Then Exit Function
        Dim filtro As Filter
        Dim dataAsientos As DataTable

        ' The number of requested IDs is checked against the configured maximum before any rows
        ' are loaded.
        ProcessServer.ExecuteTask(Of Integer)(AddressOf BdgSilicieParametro.ValidarNumeroMaximoRegistros, data.IDAsientos.Count, services)

        filtro = ProcessServer.ExecuteTask(Of Guid(), Filter)(AddressOf Comunes.CrearFiltroAsientos, data.IDAsientos, services)

        Dim bs As New BdgSilicieAsiento
        dataAsientos = bs.Filter(filtro)

        ' No matching rows in the database also ends with Nothing.
        If Not dataAsientos.Rows.Count > 0 Then Exit Function

        ' Only a True result from the duplicate check lets the process continue.
        Dim bDuplicados As Boolean = ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf Comunes.ComprobarAsientosDuplicados, dataAsientos, services)

        If Not bDuplicados Then Return Nothing

        Dim dataCabeceras() As DataCabecerasAsientos
        ' Each header stands for one distinct NIFEs/SYNOLOREs pair taken from the loaded rows, and
        ' each pair becomes one message.
        dataCabeceras = ProcessServer.ExecuteTask(Of DataTable, DataCabecerasAsientos())(AddressOf Comunes.GetCabecerasEnvio, dataAsientos, services)

        ' Starts result as an empty array so the grow-by-one pattern below can use Count. On the
        ' first pass Count is 0, ReDim Preserve result(0) gives length 1, and the item goes into
        ' index 0.
        ReDim result(-1)

        For Each dataCabecera As DataCabecerasAsientos In dataCabeceras

            Dim ivtResult As IEST1V1Ent
            ivtResult = New IEST1V1Ent
            ' The header gets a newly generated identifier, and the message Id copies it, so each
            ' group's message has its own Id. The next statement then selects this group's rows by
            ' matching both establishment columns against the header.
            ivtResult.Cabecera = ProcessServer.ExecuteTask(Of DataCabecerasAsientos, CabeceraMensajeType)(AddressOf GetCabeceraMensaje, dataCabecera, services)
            '1.- Cabecera sólo con Identificador del mensaje (una por agrupación CAEE + NIFE)
            ivtResult.Id = ivtResult.Cabecera.IdentificadorMensaje

            '2.- Cuerpo de mensaje (una por asiento)
            Dim dtAsientos As DataTable = dataAsientos.AsEnumerable.Where(Function(c) c("NIFEs") = dataCabecera.Nifes AndAlso c("SYNOLOREs") = dataCabecera.Caees).CopyToDataTable
            ' The body holds only the entries that were built without an exception, so IdAsientos
            ' can be shorter than the group's rows.
            Dim mensaje As DataGetAsientosImpuestosTabaco = ProcessServer.ExecuteTask(Of DataTable, DataGetAsientosImpuestosTabaco)(AddressOf GetCuerpoMensaje, dtAsientos, services)
            Dim IdAsientos() As Guid = {}
            ' If no body is returned, the result still goes out with the header and an empty ID
            ' list.
            If Not mensaje Is Nothing Then
                ivtResult.Cuerpo = mensaje.AsientosSilicie
                IdAsientos = mensaje.IdAsientos
            End If

            Dim resTmp As New DataSuministroImpuestosTabacoResult(ivtResult, IdAsientos)
            ' The order of these two lines matters. The result takes the log that collected this
            ' group's errors, and only then is a new log registered, so the next group starts
            ' clean. Swapping them would attach an empty log.
            resTmp.Log = services.GetService(Of LogProcess)
            services.RegisterService(New LogProcess)

            ReDim Preserve result(result.Count)
            result(result.Count - 1) = resTmp

        Next

        Return result

    End Function

    ''' <summary>
    ''' Creates a new GUID on every call. Calling it twice for the same group would give two
    ''' different message identifiers.
    ''' </summary>
    <Task()> Public Shared Function GetCabeceraMensaje(ByVal data As DataCabecerasAsientos, ByVal services As ServiceProvider) As CabeceraMensajeType

        Dim des As New DatosEstablecimientoType
        des.SYNOLOREs = data.Caees
        des.NIFEs = data.Nifes

        Dim cab As New CabeceraMensajeType
        cab.IdentificadorMensaje = Guid.NewGuid.ToString
        cab.DatosEstablecimiento = des
        Return cab

    End Function

    ''' <summary>
    ''' Rows are processed in ascending NumRefInterno order. Each row is built inside its own Try,
    ''' so one bad row is logged and skipped while the rest are still sent.
    ''' </summary>
    <Task()> Public Shared Function GetCuerpoMensaje(ByVal dataAsientos As DataTable, ByVal services As ServiceProvider) As DataGetAsientosImpuestosTabaco

        Dim IDAsiento As Guid
        'Creamos un IEnumerable con orden para trabajar mejor con las subconsultas
        Dim cdataAsientosOrder As List(Of DataRow) = dataAsientos.AsEnumerable.OrderBy(Function(c) c("NumRefInterno")).Select(Function(c) c).ToList
        'Rellenamos el cuerpo del mensaje
        Dim AsientosSilicie As AsientoST1TyPe() = {}
        Dim IdAsientos() As Guid = {}
        ' The two arrays grow only after every section builder for the row has succeeded. A
        ' failing row therefore adds to neither array, and position i in IdAsientos stays matched
        ' to position i in AsientosSilicie.
        For Each data As DataRow In cdataAsientosOrder
            Try
                Dim AsientoST1 As New AsientoST1TyPe
                AsientoST1.DatosIdentificativosAsiento = ProcessServer.ExecuteTask(Of DataRow, AsientoST1TyPeDatosIdentificativosAsiento)(AddressOf GetDatosIdentificativosAsiento, data, services)
                AsientoST1.DatosFecha = ProcessServer.ExecuteTask(Of DataRow, DatosFechaType)(AddressOf GetDatosFecha, data, services)
                AsientoST1.DatosMovimiento = ProcessServer.ExecuteTask(Of DataRow, DatosMovimientoType)(AddressOf GetDatosMovimiento, data, services)
                AsientoST1.DatosOpeTransformacion = ProcessServer.ExecuteTask(Of DataRow, DatosOpeTransformacionType)(AddressOf GetDatosOpeTransformacion, data, services)
                AsientoST1.DatosJustificante = ProcessServer.ExecuteTask(Of DataRow, DatosJustificanteType)(AddressOf GetDatosJustificante, data, services)
                AsientoST1.DatosOrigenDestino = ProcessServer.ExecuteTask(Of DataRow, DatosOrigenDestinoType)(AddressOf GetDatosOrigenDestino, data, services)
                AsientoST1.DatosRepercusion = ProcessServer.ExecuteTask(Of DataRow, DatosRepercusionType)(AddressOf GetDatosRepercusion, data, services)
                AsientoST1.DatosProducto = ProcessServer.ExecuteTask(Of DataRow, DatosProductoTabacoType)(AddressOf GetDatosProducto, data, services)
                ' Length is used as a condition, so a non-zero length counts as present. This same
                ' test decides every optional field in the builders below.
                If Length(data("Observaciones")) Then AsientoST1.Observaciones = CStr(data("Observaciones"))

                ReDim Preserve IdAsientos(IdAsientos.Count)
                ' The binary If takes the row's IDAsiento and falls back to the local IDAsiento,
                ' which is never assigned in this method.
                IdAsientos(IdAsientos.Count - 1) = If(data("IDAsiento"), IDAsiento)

                'A la última tarea, lo redimensionamos y lo asignamos a la variable
                ReDim Preserve AsientosSilicie(AsientosSilicie.Length)
                AsientosSilicie(AsientosSilicie.Length - 1) = AsientoST1

            Catch ex As Exception
                ' The error is keyed by the entry's internal reference. Its message carries that
                ' quoted reference, a line break and the exception text, and it is sent to the
                ' shared process log rather than thrown.
                Dim ClError As New ClassErrors
                ClError.Elements = CStr(data("NumRefInterno"))
                ClError.MessageError = ParseFormatString(AdminData.GetMessageText("Se ha producido el siguiente error al procesar el Asiento |, no se enviará:||"), Quoted(CStr(data("NumRefInterno"))), Environment.NewLine, ex.Message)
                ProcessServer.ExecuteTask(Of ClassErrors)(AddressOf Comunes.RegistrarErrorProcesoLog, ClError, services)
            End Try
        Next

        Dim result As DataGetAsientosImpuestosTabaco
        result = New DataGetAsientosImpuestosTabaco(AsientosSilicie, IdAsientos)
        Return result

    End Function

    ''' <summary>
    ''' Unlike the other builders, this always returns an object, even when both columns are empty.
    ''' </summary>
    <Task()> Public Shared Function GetDatosIdentificativosAsiento(ByVal data As DataRow, ByVal services As ServiceProvider) As AsientoST1TyPeDatosIdentificativosAsiento
        Dim res As New AsientoST1TyPeDatosIdentificativosAsiento
        If Length(data("NumRefInterno")) Then res.NumReferenciaInterno = data("NumRefInterno")
        If Length(data("NumAsientoPrevio")) Then res.NumAsientoPrevio = CStr(data("NumAsientoPrevio"))

        Return res
    End Function

    ''' <summary>
    ''' Returns Nothing when neither date column has a value, so the date section is left out of the
    ''' entry instead of being sent empty.
    ''' </summary>
    <Task()> Public Shared Function GetDatosFecha(ByVal data As DataRow, ByVal services As ServiceProvider) As DatosFechaType
        Dim res As DatosFechaType = Nothing
        If Length(data("FechaMovimiento")) _
            OrElse Length(data("FechaRegistroContable")) Then
            res = New DatosFechaType
            If Length(data("FechaMovimiento")) Then res.FechaMovimiento = data("FechaMovimiento")
            If Length(data("FechaRegistroContable")) Then
                ' The registration date is the only field here that comes with a Specified flag,
                ' and the flag is set together with the value so the value is marked as present.
                res.FechaRegistroContableSpecified = True
                res.FechaRegistroContable = data("FechaRegistroContable")
            End If
        End If
        Return res
    End Function

    ''' <summary>
    ''' Creates the movement section only if at least one of its three columns has a value. The
    ''' DifMenos column goes into DiferenciasDeMenos.
    ''' </summary>
    <Task()> Public Shared Function GetDatosMovimiento(ByVal data As DataRow, ByVal services As ServiceProvider) As DatosMovimientoType
        Dim res As DatosMovimientoType = Nothing
        If Length(data("TipoMovimiento")) _
            OrElse Length(data("DifMenos")) _
            OrElse Length(data("Regimen")) Then
            res = New DatosMovimientoType
            If Length(data("TipoMovimiento")) Then res.TipoMovimiento = CStr(data("TipoMovimiento"))
            If Length(data("DifMenos")) Then res.DiferenciasDeMenos = CStr(data("DifMenos"))
            If Length(data("Regimen")) Then res.Regimen = CStr(data("Regimen"))
        End If
        Return res
    End Function

    ''' <summary>
    ''' Same pattern with four columns. The UniFabProc* columns are stored in the UniProcFrac*
    ''' properties.
    ''' </summary>
    <Task()> Public Shared Function GetDatosOpeTransformacion(ByVal data As DataRow, ByVal services As ServiceProvider) As DatosOpeTransformacionType
        Dim res As DatosOpeTransformacionType = Nothing
        If Length(data("TipTransformacion")) _
            OrElse Length(data("NumOpTransformacion")) _
            OrElse Length(data("UniFabProcCod")) _
            OrElse Length(data("UniFabProcDesc")) Then
            res = New DatosOpeTransformacionType
            If Length(data("TipTransformacion")) Then res.TipoOpTransformacion = CStr(data("TipTransformacion"))
            If Length(data("NumOpTransformacion")) Then res.NumOpTransformacion = CStr(data("NumOpTransformacion"))
            If Length(data("UniFabProcCod")) Then res.UniProcFracCodigo = CStr(data("UniFabProcCod"))
            If Length(data("UniFabProcDesc")) Then res.UniProcFracDescripcion = CStr(data("UniFabProcDesc"))
        End If
        Return res
    End Function

    ''' <summary>
    ''' Returns Nothing unless the proof type or the proof number is present.
    ''' </summary>
    <Task()> Public Shared Function GetDatosJustificante(ByVal data As DataRow, ByVal services As ServiceProvider) As DatosJustificanteType
        Dim res As DatosJustificanteType = Nothing
        If Length(data("TipoJustificante")) _
            OrElse Length(data("NumJustificante")) Then
            res = New DatosJustificanteType
            If Length(data("TipoJustificante")) Then res.TipoJustificante = CStr(data("TipoJustificante"))
            If Length(data("NumJustificante")) Then res.NumJustificante = CStr(data("NumJustificante"))
        End If
        Return res
    End Function

    ''' <summary>
    ''' The two identity-document columns are assigned as raw column values, without the CStr used
    ''' on the other two.
    ''' </summary>
    <Task()> Public Shared Function GetDatosOrigenDestino(ByVal data As DataRow, ByVal services As ServiceProvider) As DatosOrigenDestinoType
        Dim res As DatosOrigenDestinoType = Nothing
        If Length(data("OD_TipDocumentoIdent")) _
            OrElse Length(data("OD_NUMDocumentoIdent")) _
            OrElse Length(data("OD_RazonSocial")) _
            OrElse Length(data("OD_SYNOLOR_SEED")) Then
            res = New DatosOrigenDestinoType
            If Length(data("OD_TipDocumentoIdent")) Then res.OD_TipDocumentoIdent = data("OD_TipDocumentoIdent")
            If Length(data("OD_NUMDocumentoIdent")) Then res.OD_NUMDocumentoIdent = data("OD_NUMDocumentoIdent")
            If Length(data("OD_RazonSocial")) Then res.OD_RazonSocial = CStr(data("OD_RazonSocial"))
            If Length(data("OD_SYNOLOR_SEED")) Then res.OD_SYNOLOR_Seed = CStr(data("OD_SYNOLOR_SEED"))
        End If
        Return res
    End Function

    ''' <summary>
    ''' The three REP_* columns map one-to-one onto the properties of the same names.
    ''' </summary>
    <Task()> Public Shared Function GetDatosRepercusion(ByVal data As DataRow, ByVal services As ServiceProvider) As DatosRepercusionType
        Dim res As DatosRepercusionType = Nothing
        If Length(data("REP_TipDocumentoIdent")) _
            OrElse Length(data("REP_NUMDocumentoIdent")) _
            OrElse Length(data("REP_RazonSocial")) Then
            res = New DatosRepercusionType
            If Length(data("REP_TipDocumentoIdent")) Then res.REP_TipDocumentoIdent = CStr(data("REP_TipDocumentoIdent"))
            If Length(data("REP_NUMDocumentoIdent")) Then res.REP_NUMDocumentoIdent = CStr(data("REP_NUMDocumentoIdent"))
            If Length(data("REP_RazonSocial")) Then res.REP_RazonSocial = CStr(data("REP_RazonSocial"))
        End If
        Return res
    End Function

    ''' <summary>
    ''' Creates the product section when any of its seven columns has a value. Cantidad is converted
    ''' with CDec, so a value that cannot be read as a decimal throws and the whole entry is skipped
    ''' by GetCuerpoMensaje.
    ''' </summary>
    <Task()> Public Shared Function GetDatosProducto(ByVal data As DataRow, ByVal services As ServiceProvider) As DatosProductoTabacoType
        Dim res As DatosProductoTabacoType = Nothing
        If Length(data("Epigrafe")) _
            OrElse Length(data("CodigoEpigrafe")) _
            OrElse Length(data("CodigoNC")) _
            OrElse Length(data("DescripcionProducto")) _
            OrElse Length(data("RefProducto")) _
            OrElse Length(data("UnidadMedida")) _
            OrElse Length(data("Cantidad")) Then
            res = New DatosProductoTabacoType
            If Length(data("Epigrafe")) Then res.EpigrafeFiscal = CStr(data("Epigrafe"))
            If Length(data("CodigoEpigrafe")) Then res.CodigoEpigrafe = CStr(data("CodigoEpigrafe"))
            If Length(data("CodigoNC")) Then res.CodigoNC = CStr(data("CodigoNC"))
            If Length(data("DescripcionProducto")) Then res.DescripcionProducto = CStr(data("DescripcionProducto"))
            If Length(data("RefProducto")) Then res.RefProducto = CStr(data("RefProducto"))
            If Length(data("UnidadMedida")) Then res.UnidadMedida = CStr(data("UnidadMedida"))
            If Length(data("Cantidad")) Then res.Cantidad = CDec(data("Cantidad"))
            ' The tobacco subsection is built only when the product section exists, and it can
            ' still be Nothing if its own columns are empty.
            res.DatosTabaco = ProcessServer.ExecuteTask(Of DataRow, DatosTabacoType)(AddressOf GetDatosTabaco, data, services)
        End If
        Return res
    End Function

    ''' <summary>
    ''' Each of the three decimal values sets its Specified flag together with its value. A column
    ''' with no length leaves both the value and its flag unset. The description is a plain string
    ''' and has no flag.
    ''' </summary>
    <Task()> Public Shared Function GetDatosTabaco(ByVal data As DataRow, ByVal services As ServiceProvider) As DatosTabacoType
        Dim res As DatosTabacoType = Nothing
        If Length(data("ValorGlobalTabaco")) _
            OrElse Length(data("PrecioVentaPublico")) _
            OrElse Length(data("ContenidoUnidadVenta")) _
            OrElse Length(data("DescripcionUnidadVenta")) Then
            res = New DatosTabacoType
            If Length(data("ValorGlobalTabaco")) Then
                res.ValorGlobalTabacoSpecified = True
                res.ValorGlobalTabaco = CDec(data("ValorGlobalTabaco"))
            End If
            If Length(data("PrecioVentaPublico")) Then
                res.PrecioVentaPublicoSpecified = True
                res.PrecioVentaPublico = CDec(data("PrecioVentaPublico"))
            End If
            If Length(data("ContenidoUnidadVenta")) Then
                res.ContenidoUnidadVentaSpecified = True
                res.ContenidoUnidadVenta = CDec(data("ContenidoUnidadVenta"))
            End If
            If Length(data("DescripcionUnidadVenta")) Then res.DescripcionUnidadVenta = CStr(data("DescripcionUnidadVenta"))
        End If
        Return res
    End Function
#End Region

#Region "Recepción"
    ''' <summary>
    ''' Always returns the LogProcess that is registered in services. Nothing is written when there
    ''' is no reply object or when no control row matches IdControlEnvio.
    ''' </summary>
    <Task()> Public Shared Function TratarRespuestaSuministroImpuestosTabaco(ByVal data As DataTratarRespuesta, ByVal services As ServiceProvider) As LogProcess
        Dim log As LogProcess
        log = services.GetService(Of LogProcess)

        If Not data.ResultadoEnvio Is Nothing Then
            ' Looks up the send-control record by its primary key, and row 0 is the only one used.
            Dim dtControlEnvio As DataTable = New BdgSilicieControlEnvio().SelOnPrimaryKey(data.IdControlEnvio)
            If dtControlEnvio.Rows.Count > 0 Then
                Dim dtAsientos As DataTable = Nothing

                Dim drCtrlEnvio As DataRow = dtControlEnvio.Rows(0)

                drCtrlEnvio("FicheroRecibido") = data.NombreFicheroRespuesta

                ' The establishment written here comes from the reply header. The success branch
                ' writes the same two fields again from the typed reply.
                drCtrlEnvio("NIFEs") = data.ResultadoEnvio.Cabecera.DatosEstablecimiento.NIFEs
                drCtrlEnvio("SYNOLOREs") = data.ResultadoEnvio.Cabecera.DatosEstablecimiento.SYNOLOREs

                ' A new table with the control-line layout that collects the new lines from either
                ' branch.
                Dim dtControlEnvioLinea As DataTable = New BdgSilicieControlEnvioLinea().AddNew()

                ' An error reply is not tied to single entries, so one line is written for every
                ' pair of error and sent entry. For example, 2 errors and 3 entries give 6 lines,
                ' each carrying the error code, reason, position and original value. In this
                ' branch dtAsientos stays Nothing.
                If TypeOf data.ResultadoEnvio Is MensajeError Then
                    '-------Mensaje con raíz MensajeError de errores
                    For Each objError As Object In data.ResultadoEnvio.Cuerpo.ContenidoErrores
                        For Each IdAsiento As Guid In data.IdAsientos
                            Dim drCtrlEnvioLinea As DataRow = dtControlEnvioLinea.NewRow
                            drCtrlEnvioLinea("IDControlEnvioLinea") = Guid.NewGuid
                            drCtrlEnvioLinea("IDControlEnvio") = data.IdControlEnvio
                            drCtrlEnvioLinea("IDAsiento") = IdAsiento
                            drCtrlEnvioLinea("CodigoError") = objError.CodigoError
                            drCtrlEnvioLinea("DescripcionError") = objError.MotivoError
                            drCtrlEnvioLinea("PosicionError") = objError.PosicionError
                            drCtrlEnvioLinea("ValorOriginal") = objError.ValorOriginal
                            dtControlEnvioLinea.Rows.Add(drCtrlEnvioLinea)
                        Next
                    Next
                Else
                    '-------Mensaje con raíz IEST1V1Sal de respuesta
                    Dim dataRespuesta As IEST1V1Sal = DirectCast(data.ResultadoEnvio, IEST1V1Sal)

                    drCtrlEnvio("NIFEs") = dataRespuesta.Cabecera.DatosEstablecimiento.NIFEs
                    drCtrlEnvio("SYNOLOREs") = dataRespuesta.Cabecera.DatosEstablecimiento.SYNOLOREs
                    ' Only an accepted reply marks the send as correct. The error branch leaves
                    ' EstadoCorrecto untouched.
                    drCtrlEnvio("EstadoCorrecto") = True

                    '1.    Cabecera
                    'En caso de que el emisor no haya sido capaz de generar la firma electrónica no vendrá relleno el parámetro CSV.
                    drCtrlEnvio("CSV") = dataRespuesta.Cabecera.DatosPresentacion.CSV
                    '2.    Datos de presentación
                    drCtrlEnvio("FechaPresentacion") = dataRespuesta.Cabecera.DatosPresentacion.FechaPresentacion
                    ' The presenter block is optional, and within it each value is copied only
                    ' when it has a length.
                    If Not dataRespuesta.Cabecera.DatosPresentacion.DatosPresentadorSolicitud Is Nothing Then
                        If Length(dataRespuesta.Cabecera.DatosPresentacion.DatosPresentadorSolicitud.NIFPr) > 0 Then drCtrlEnvio("NIFPr") = dataRespuesta.Cabecera.DatosPresentacion.DatosPresentadorSolicitud.NIFPr
                        If Length(dataRespuesta.Cabecera.DatosPresentacion.DatosPresentadorSolicitud.RazonSocialPr) > 0 Then drCtrlEnvio("RazonSocialPr") = dataRespuesta.Cabecera.DatosPresentacion.DatosPresentadorSolicitud.RazonSocialPr
                    End If
                    '4.    Cuerpo
                    ' Puede que sólo se haya recibido con acuse de recibo la mitad de los asientos.
                    Dim filtro As Filter = New Filter
                    ' Reloads only the entries that were sent, with just the columns that this
                    ' branch reads or updates.
                    filtro.Add(New InListFilterItem("IDAsiento", data.IdAsientos.Cast(Of Object).ToArray, FilterType.InList))
                    dtAsientos = New BdgSilicieAsiento().Filter(filtro, , "IDAsiento, NumRefInterno, FechaPresentacion, NumAsiento, TipoAsiento")
                    For Each respuesta As AsientoRespuestaST1TyPe In dataRespuesta.Cuerpo
                        ' Replies are matched to entries by internal reference, and with Option
                        ' Compare Text the match ignores case. A reply with no matching entry gets
                        ' no update and no control line, but it is still recorded in the activity
                        ' log below.
                        Dim asiento As DataRow = dtAsientos.AsEnumerable.Where(Function(c) c("NumRefInterno") = respuesta.DatosIdentificativosAsiento.NumReferenciaInterno).FirstOrDefault
                        If Not asiento Is Nothing Then

                            asiento("FechaPresentacion") = dataRespuesta.Cabecera.DatosPresentacion.FechaPresentacion
                            asiento("NumAsiento") = respuesta.DatosIdentificativosAsiento.NumeroAsiento
                            asiento("TipoAsiento") = respuesta.DatosIdentificativosAsiento.TipoAsiento

                            Dim drCtrlEnvioLinea As DataRow = dtControlEnvioLinea.NewRow
                            drCtrlEnvioLinea("IDControlEnvioLinea") = Guid.NewGuid
                            drCtrlEnvioLinea("IDControlEnvio") = data.IdControlEnvio
                            drCtrlEnvioLinea("IDAsiento") = asiento("IDAsiento")
                            drCtrlEnvioLinea("NumAsiento") = respuesta.DatosIdentificativosAsiento.NumeroAsiento
                            drCtrlEnvioLinea("TipoAsiento") = respuesta.DatosIdentificativosAsiento.TipoAsiento
                            dtControlEnvioLinea.Rows.Add(drCtrlEnvioLinea)
                        End If

                        'log de actividad
                        ProcessServer.ExecuteTask(Of String)(AddressOf Comunes.RegistrarElementoProcesoLog, respuesta.DatosIdentificativosAsiento.NumReferenciaInterno, services)
                    Next
                End If

                ' The control row, the new lines and the updated entries are saved inside one
                ' transaction. Control data and entries are therefore committed together, in this
                ' order.
                AdminData.BeginTx()
                BusinessHelper.UpdateTable(dtControlEnvio)
                BusinessHelper.UpdateTable(dtControlEnvioLinea)
                BusinessHelper.UpdateTable(dtAsientos)
                AdminData.CommitTx()
            End If
        End If

        Return log

    End Function

#End Region

End Class
