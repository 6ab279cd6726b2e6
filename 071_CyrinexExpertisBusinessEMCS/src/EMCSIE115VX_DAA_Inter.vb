' Builds the outgoing internal excise movement message (IE115Tipo) for one DAA from database
' views, and processes the reply: either an acceptance (IE101Tipo) or a rejection (IE104Tipo).
' PrepararMensajeDAAInterno validates the header view and then builds the root, header and body in
' that order. The body builders each read row 0 of the shared header table, or query child views
' by IDDAA or IDDAALinea. Builders return Nothing for sections that are absent or incomplete, so
' those elements are left unset. TratarFicheroAEAT_IE115 can store the reply file, then writes
' control rows through BdgDAAControlEMCS and, on acceptance, updates the DAA header inside a
' transaction. Option Compare Text makes string comparisons here case-insensitive, including the
' unit-name matching.
Option Compare Text

Imports Cyrinex.Expertis.Business.General
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Public Class EMCSIE115VX_DAA_Inter

#Region "Métodos de Servicio"
    ''' <summary>
    ''' Picks the production URL, or the test URL when EMCSSettings.ModoPruebas is on. Each case
    ''' reports its own configuration error through ApplicationService.GenerateError when the chosen
    ''' value is empty.
    ''' </summary>
    <Task()> Public Shared Function GetUrlService(ByVal data As Object, ByVal services As ServiceProvider) As String
        ' Concatenating String.Empty turns a Nothing setting into "", so the Length checks below
        ' work on an empty string rather than a null reference.
        Dim url As String = EMCSSettings.Ie115VX() & String.Empty
        If EMCSSettings.ModoPruebas Then
            url = EMCSSettings.Ie115VXPruebas() & String.Empty
            ' Test mode has its own message so the missing test URL can be told apart from a
            ' missing production URL.
            If Length(url) = 0 Then
                ApplicationService.GenerateError("El archivo de configuración de los servicios EMCS no está configurado correctamente. Modo Pruebas.")
            End If
        End If
        If Length(url) = 0 Then
            ApplicationService.GenerateError("El archivo de configuración de los servicios EMCS no está configurado correctamente.")
        End If
        Return url
    End Function
#End Region

#Region "Servicio de Envío de IE115 -> Registro en Local"
#Region "Respuesta Errónea del Servicio"
    ''' <summary>
    ''' Handles a reply to a sent internal DAA. When both Err and Resp are set, the rejection path
    ''' wins, because Err is tested first both when saving the file and when choosing what to
    ''' record. On rejection it writes one control row per functional error and logs a summary. On
    ''' acceptance it validates the reply against the header and either stores the acceptance data
    ''' or writes the validation control rows.
    ''' </summary>
    <Task()> Public Shared Sub TratarFicheroAEAT_IE115(ByVal data As DataTratarFicheroAEAT_IE115, ByVal services As ServiceProvider)
        ' Nothing to record when neither a response nor an error document is supplied.
        If data Is Nothing OrElse (data.Resp Is Nothing AndAlso data.Err Is Nothing) Then Exit Sub

        ' Identifier stored on the "response received" control row. It is only used when the file
        ' is saved.
        Dim mensajeIdentifierExpertis As String

        If Length(data.MessageIdentifierExpertis) > 0 Then
            mensajeIdentifierExpertis = data.MessageIdentifierExpertis
        Else
            ' Fallback when the caller did not supply an identifier: the current time formatted
            ' with ETIQ_General.FORMATO_FECHA_ID.
            mensajeIdentifierExpertis = Format(Now, ETIQ_General.FORMATO_FECHA_ID)
        End If

        Dim BdgEMCSCtrl As New BdgDAAControlEMCS
        Dim _sRutaFicheroProcesado As String
        ' When GuardarFichero is True, the reply is stored through EMCSGeneral.GrabarFichero and
        ' later rows point at the stored path. When it is False, they point at the path the file
        ' was sent from.
        If data.GuardarFichero Then
            Dim _dataGrabarFichero As EMCSGeneral.DataGrabarFicheroResult
            If Not data.Err Is Nothing Then
                ' Stores the rejection document as a DAAInterno file. Setting AEATError marks it
                ' as an error reply, unlike the response branch below.
                Dim datafich As New EMCSGeneral.DataGrabarFichero(data.Err, enumEMCSGrabarAduanetTipoFichero.DAAInterno, True, data.RutaFicheroEnvio, False)
                datafich.NDAA = data.NDaa
                datafich.AEATError = True
                _dataGrabarFichero = ProcessServer.ExecuteTask(Of EMCSGeneral.DataGrabarFichero, EMCSGeneral.DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, datafich, services)
            ElseIf Not data.Resp Is Nothing Then
                Dim datafich As New EMCSGeneral.DataGrabarFichero(data.Resp, enumEMCSGrabarAduanetTipoFichero.DAAInterno, True, data.RutaFicheroEnvio, False)
                datafich.NDAA = data.NDaa
                _dataGrabarFichero = ProcessServer.ExecuteTask(Of EMCSGeneral.DataGrabarFichero, EMCSGeneral.DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, datafich, services)
            End If
            ' Se guarda la relación con el .txt procesado
            Dim _DataDaaControlEMCS As New DataDaaControlEMCS
            ' One control row records receipt of the reply with code 0, before any error or
            ' acceptance rows are written. The early exit guarantees that one of the two branches
            ' above ran, so _dataGrabarFichero is assigned here.
            With _DataDaaControlEMCS
                .IDDaaControl = System.Guid.NewGuid
                .IDDaa = data.IDDaa
                .Fichero = _dataGrabarFichero.RutaFicheroProcesado
                .FicheroProcesado = _dataGrabarFichero.RutaFicheroProcesado
                .MessageIdentifierExpertis = mensajeIdentifierExpertis
                .CodigoError = 0
                .DescError = ParseFormatString("Recibida Respuesta Envío de DAA Interno")
            End With
            ' Turns the control object into a DataTable so BdgDAAControlEMCS.Update can persist
            ' it.
            Dim _dt As DataTable = EMCSUtilidades.ObjectToDataTable(_DataDaaControlEMCS, True)
            BdgEMCSCtrl.Update(_dt)
            _sRutaFicheroProcesado = _dataGrabarFichero.RutaFicheroProcesado
        Else
            _sRutaFicheroProcesado = data.RutaFicheroEnvio
        End If

        ' Rejection path: each functional error becomes its own control row, and all rows are
        ' written in a single Update.
        If Not data.Err Is Nothing Then
            Dim _MensajeRechazo As IE115_DAA_Inter.IE104Tipo = data.Err

            Dim DataDaaCtrlError As New DataDaaControlEMCS
            Dim tabla_aux As DataTable
            Dim tabla_ctrl As DataTable

            ' Uses the detailed per-error rows only when AEAT listed at least one functional
            ' error. Otherwise a single generic row is written.
            If Not _MensajeRechazo.Cuerpo.MensajeRechazo.ErrorFuncional Is Nothing AndAlso _MensajeRechazo.Cuerpo.MensajeRechazo.ErrorFuncional.Count > 0 Then
                For Each DataError As IE115_DAA_Inter.ErrorFuncionalTipo In _MensajeRechazo.Cuerpo.MensajeRechazo.ErrorFuncional
                    ' The same DataDaaControlEMCS object is reused on each pass. This works
                    ' because ImportRow copies the row values into tabla_ctrl, and every pass
                    ' assigns a fresh IDDaaControl GUID.
                    With DataDaaCtrlError
                        .IDDaaControl = System.Guid.NewGuid
                        .IDDaa = data.IDDaa
                        .Fichero = _sRutaFicheroProcesado
                        .FicheroProcesado = _sRutaFicheroProcesado
                        ' IdentificadorRelacionado of the rejection links it back to the sent
                        ' message. IdentificadorMensaje is AEAT's own identifier for the
                        ' rejection.
                        .MessageIdentifierExpertis = _MensajeRechazo.Cabecera.IdentificadorRelacionado
                        .MessageIdentifierAEAT = _MensajeRechazo.Cabecera.IdentificadorMensaje
                        .CodigoError = DataError.CodigoError
                        .DescError = DataError.MotivoError
                        .LocalizacionError = DataError.PosicionError
                        .ValorOriginal = DataError.ValorOriginal
                    End With
                    tabla_aux = EMCSUtilidades.ObjectToDataTable(DataDaaCtrlError, True)
                    ' The first pass clones the schema of the one-row table, so rows from later
                    ' passes can be imported into a table with matching columns.
                    If tabla_ctrl Is Nothing Then tabla_ctrl = tabla_aux.Clone
                    tabla_ctrl.ImportRow(tabla_aux.Rows(0))
                Next
            Else
                With DataDaaCtrlError
                    .IDDaaControl = System.Guid.NewGuid
                    .IDDaa = data.IDDaa
                    .Fichero = _sRutaFicheroProcesado
                    .FicheroProcesado = _sRutaFicheroProcesado
                    .MessageIdentifierExpertis = _MensajeRechazo.Cabecera.IdentificadorRelacionado
                    .MessageIdentifierAEAT = _MensajeRechazo.Cabecera.IdentificadorMensaje
                    ' Code -1 marks a rejection that carried no functional error detail.
                    .CodigoError = -1
                    .DescError = ParseFormatString("AEAT ha devuelto un Fichero de Error al Envío de DAA Interno")
                End With
                Dim tabla_aux2 As DataTable = EMCSUtilidades.ObjectToDataTable(DataDaaCtrlError, True)
                If tabla_ctrl Is Nothing Then tabla_ctrl = tabla_aux2.Clone
                tabla_ctrl.ImportRow(tabla_aux2.Rows(0))
            End If
            BdgEMCSCtrl.Update(tabla_ctrl)

            ' Besides the database rows, a summary error is appended to the LogProcess taken from
            ' the service provider.
            Dim _LogP As LogProcess = services.GetService(Of LogProcess)
            Dim cError As New ClassErrors
            cError.MessageError = ParseFormatString("Se han producido errores en el Envío del DAA Interno")
            ' Grows the Errors array by one slot: with 2 existing errors, ReDim Preserve to upper
            ' bound 2 gives length 3, and index 2 receives the new entry.
            ReDim Preserve _LogP.Errors(_LogP.Errors.Count)
            _LogP.Errors(_LogP.Errors.Count - 1) = cError
        Else
            ' Acceptance path: the DAA header is loaded by IDDaa. If no header row exists, nothing
            ' further is written.
            Dim _Fichero As IE115_DAA_Inter.IE101Tipo = data.Resp
            Dim cabecera As New BdgDAACabecera
            Dim ctrl As DataTable = cabecera.Filter(New FilterItem("IDDaa", data.IDDaa))

            If ctrl.Rows.Count > 0 Then
                ' Collects the acceptance, the header rows, the related and AEAT message
                ' identifiers and the file path, so the validations can write control rows that
                ' point at the right file.
                Dim _DataVal As New DataValidacionesExpertisDAAInterno(_Fichero, ctrl, _Fichero.Cabecera.IdentificadorRelacionado, _Fichero.Cabecera.IdentificadorMensaje, _sRutaFicheroProcesado)
                ' A False result means the validation produced control rows. Those rows are
                ' written below instead of touching the header.
                If ProcessServer.ExecuteTask(Of DataValidacionesExpertisDAAInterno, Boolean)(AddressOf ValidacionesExpertisDAAInterno, _DataVal, services) Then
                    ' The header update and the success control row are committed together through
                    ' AdminData.
                    AdminData.BeginTx()
                    Dim _DatosAceptacion As IE115_DAA_Inter.DatosAceptacionTipo = _Fichero.Cuerpo.Ead.DatosAceptacion
                    ' Builds "date time" from the acceptance data. For example, a validation date
                    ' and time produce the date text, one space, then the time text.
                    Dim _fecha As String = Format(_DatosAceptacion.FechaValidacion, ETIQ_General.FORMATO_FECHA)
                    If Length(_fecha) > 0 Then _fecha += Space(1)
                    _fecha += Format(_DatosAceptacion.HoraValidacion, ETIQ_General.FORMATO_HORA)
                    If Length(_fecha) > 0 Then ctrl.Rows(0)("DateAndTimeOfValidationOfEaad") = _fecha
                    ctrl.Rows(0)("CertificadoElectronico") = _DatosAceptacion.Csv
                    ' The ARC and its sequence only overwrite the stored values when AEAT returned
                    ' a non-empty value.
                    If Length(_DatosAceptacion.Arc) > 0 Then ctrl.Rows(0)("AadReferenceCode") = _DatosAceptacion.Arc
                    If Length(_DatosAceptacion.ArcSecuencia) > 0 Then ctrl.Rows(0)("ArcSecuencia") = _DatosAceptacion.ArcSecuencia
                    cabecera.Update(ctrl)

                    Dim dataCorrecto As New DataDaaControlEMCS
                    With dataCorrecto
                        .IDDaaControl = System.Guid.NewGuid
                        .IDDaa = data.IDDaa
                        .Fichero = _sRutaFicheroProcesado
                        .FicheroProcesado = _sRutaFicheroProcesado
                        .MessageIdentifierExpertis = _Fichero.Cabecera.IdentificadorRelacionado
                        .MessageIdentifierAEAT = _Fichero.Cabecera.IdentificadorMensaje
                        .CodigoError = 0
                        ' The success description includes the related identifier, so the control
                        ' row names which sent message was accepted.
                        .DescError = ParseFormatString("Fichero de Respuesta Correcto. ID: ({0}) ", _Fichero.Cabecera.IdentificadorRelacionado)
                    End With
                    Dim Tabla As DataTable = EMCSUtilidades.ObjectToDataTable(dataCorrecto, True)
                    BdgEMCSCtrl.Update(Tabla)

                    AdminData.CommitTx(True)
                Else
                    ' When validation returns False, dtCtrl holds rows, so
                    ' ValidacionesExpertisDAAInterno has copied it onto _DataVal and this writes
                    ' those validation rows.
                    BdgEMCSCtrl.Update(_DataVal.dtCtrl)
                End If
            End If
        End If

    End Sub
#End Region

#End Region

#Region "Validaciones Internas Recepción DAA Interno"
    ''' <summary>
    ''' Runs two shared checks on one DataValidacionesExpertisCampoTexto. First
    ''' ValidarNumeroReferencia is called with the local reference number from the acceptance. Then
    ''' ValorCampoTexto is switched to the related message identifier and
    ''' ValidarIdentificadorMensaje is called. The Boolean results of the individual tasks are
    ''' ignored. The outcome is decided only by dtCtrl, which is read after both checks.
    ''' </summary>
    <Task()> Public Shared Function ValidacionesExpertisDAAInterno(ByVal data As DataValidacionesExpertisDAAInterno, ByVal services As ServiceProvider) As Boolean
        Dim dVal As New EMCSGeneral.DataValidacionesExpertisCampoTexto(data.TipoEnvioAA, data.dtDAA, data.MessageIdentifierExpertis, data.MessageIdentifierAEAT, _
                                                                       data.NombreFichero, data.AcepAEAT.Cuerpo.Ead.DatosExpedicion.NumeroReferencia)
        ProcessServer.ExecuteTask(Of EMCSGeneral.DataValidacionesExpertisCampoTexto, Boolean)(AddressOf EMCSGeneral.ValidarNumeroReferencia, dVal, services)
        dVal.ValorCampoTexto = data.AcepAEAT.Cabecera.IdentificadorRelacionado
        ProcessServer.ExecuteTask(Of EMCSGeneral.DataValidacionesExpertisCampoTexto, Boolean)(AddressOf EMCSGeneral.ValidarIdentificadorMensaje, dVal, services)
        ' Hands the control rows back to the caller's data object, so TratarFicheroAEAT_IE115 can
        ' persist them when validation fails.
        If Not dVal.dtCtrl Is Nothing Then data.dtCtrl = dVal.dtCtrl
        ' True means no control rows exist, either because dtCtrl is Nothing or because it is
        ' empty. The acceptance is then treated as valid.
        Return (dVal.dtCtrl Is Nothing OrElse dVal.dtCtrl.Rows.Count = 0)
    End Function
#End Region

#Region "Envío Mensaje IE115_DAA_Inter"
    ''' <summary>
    ''' Returns the complete IE115 message for one DAA, or Nothing when
    ''' ValidarDatosDAAInternoCabecera rejects the header view, because the function then ends
    ''' without a Return.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeDAAInterno(ByVal IDDAA As Guid, ByVal services As ServiceProvider) As IE115_DAA_Inter.IE115Tipo
        Dim dt As DataTable = New DataEngine().Filter(DAA_INTERNO_VIEWS.Cabecera, New FilterItem("IDDAA", IDDAA))
        If ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf EMCSGeneral.ValidarDatosDAAInternoCabecera, dt, services) Then
            Dim dataProceso As New DataProcesoEnvioDAA(dt)
            ' The root node is built first, then the header, whose IdentificadorMensaje must exist
            ' before it is copied to xml.Id, then the body.
            Dim xml As Cyrinex.Expertis.Business.EMCS.IE115_DAA_Inter.IE115Tipo = ProcessServer.ExecuteTask(Of DataProcesoEnvioDAA, IE115_DAA_Inter.IE115Tipo)(AddressOf EnvioDAANodoRaiz, dataProceso, services)
            xml.Cabecera = ProcessServer.ExecuteTask(Of DataProcesoEnvioDAA, IE115_DAA_Inter.CabeceraTipo)(AddressOf EnvioDAACab, dataProceso, services)
            xml.Id = xml.Cabecera.IdentificadorMensaje
            xml.Cuerpo = ProcessServer.ExecuteTask(Of DataProcesoEnvioDAA, IE115_DAA_Inter.CuerpoTipo)(AddressOf EnvioDAACuerpo, dataProceso, services)
            Return xml
        End If
    End Function

    ''' <summary>
    ''' Fills the optional declarant fields from the header row. Test is set to the configured
    ''' indicator only when the TestEMCS column is true.
    ''' </summary>
    <Task()> Public Shared Function EnvioDAANodoRaiz(ByVal data As DataProcesoEnvioDAA, ByVal services As ServiceProvider) As IE115_DAA_Inter.IE115Tipo
        Dim _dtDAA As DataTable = data.dtDAA
        Dim _IE115 As New IE115_DAA_Inter.IE115Tipo
        '*** NODOS OPCIONALES
        _IE115.NifDeclarante = _dtDAA.Rows(0)("EmisorMensaje")
        _IE115.NombreDeclarante = _dtDAA.Rows(0)("NombreEmisor")
        If CBool(_dtDAA.Rows(0)("TestEMCS")) Then _IE115.Test = EMCSSettings.IndicadorModoTest
        Return _IE115
    End Function
    ''' <summary>
    ''' Mandatory header fields come from the header row, except the receiver, which comes from
    ''' EMCSSettings.ReceptorMensajeNDEA. The message identifier set here also becomes the root Id.
    ''' </summary>
    <Task()> Public Shared Function EnvioDAACab(ByVal data As DataProcesoEnvioDAA, ByVal services As ServiceProvider) As IE115_DAA_Inter.CabeceraTipo
        Dim _dtDAA As DataTable = data.dtDAA
        Dim _cab As New IE115_DAA_Inter.CabeceraTipo
        '*** NODOS OBLIGATORIOS
        _cab.EmisorMensaje = _dtDAA.Rows(0)("EmisorMensaje")
        _cab.NombreEmisor = _dtDAA.Rows(0)("NombreEmisor")
        _cab.ReceptorMensaje = EMCSSettings.ReceptorMensajeNDEA
        _cab.FechaPreparacion = _dtDAA.Rows(0)("FechaPreparacion")
        '*** NODOS OPCIONALES
        If Length(_dtDAA.Rows(0)("HoraPreparacion")) > 0 Then _cab.HoraPreparacion = _dtDAA.Rows(0)("HoraPreparacion")
        _cab.IdentificadorMensaje = _dtDAA.Rows(0)("IdentificadorMensaje")
        Return _cab
    End Function

    ''' <summary>
    ''' Each body section is built by its own task from the same DataProcesoEnvioDAA. Builders that
    ''' return Nothing leave their element unset.
    ''' </summary>
    <Task()> Public Shared Function EnvioDAACuerpo(ByVal data As DataProcesoEnvioDAA, ByVal services As ServiceProvider) As IE115_DAA_Inter.CuerpoTipo
        Dim _Cuerpo As New IE115_DAA_Inter.CuerpoTipo

        Dim _Ead As New IE115_DAA_Inter.BorradorEadTipo
        _Ead.DatosExpedidor = ProcessServer.ExecuteTask(Of DataProcesoEnvioDAA, IE115_DAA_Inter.DatosExpedidorTipo)(AddressOf GetEnvioDAAExpedidor, data, services)
        _Ead.DatosExpedicion = ProcessServer.ExecuteTask(Of DataProcesoEnvioDAA, IE115_DAA_Inter.DatosExpedicionTipo)(AddressOf GetEnvioDAAExpedicion, data, services)
        _Ead.DatosImportacion = ProcessServer.ExecuteTask(Of DataProcesoEnvioDAA, String())(AddressOf GetEnvioDAAImportacion, data, services)
        _Ead.DatosDestinatario = ProcessServer.ExecuteTask(Of DataProcesoEnvioDAA, IE115_DAA_Inter.DatosDestinatarioTipo)(AddressOf GetEnvioDAADestinatario, data, services)
        _Ead.DatosExportacion = ProcessServer.ExecuteTask(Of DataProcesoEnvioDAA, IE115_DAA_Inter.DatosExportacionTipo)(AddressOf GetEnvioDAAAduanaExportacion, data, services)
        _Ead.DatosOrganismoExento = ProcessServer.ExecuteTask(Of DataProcesoEnvioDAA, IE115_DAA_Inter.DatosOrganismoExentoTipo)(AddressOf GetEnvioDAAOrganizacionExterna, data, services)
        _Ead.DatosTransporte = ProcessServer.ExecuteTask(Of DataProcesoEnvioDAA, IE115_DAA_Inter.DatosTransporteTipo)(AddressOf GetEnvioDAATransporte, data, services)
        _Ead.OrganizadorTransporte = ProcessServer.ExecuteTask(Of DataProcesoEnvioDAA, IE115_DAA_Inter.OrganizadorTransporteTipo)(AddressOf GetEnvioDAAOrganizadorTransporte, data, services)
        _Ead.DetallesTransporte = ProcessServer.ExecuteTask(Of DataProcesoEnvioDAA, IE115_DAA_Inter.DetallesTransporteTipo())(AddressOf GetEnvioDAADetalleTransporte, data, services)
        _Ead.DocumentosCertificados = ProcessServer.ExecuteTask(Of DataProcesoEnvioDAA, IE115_DAA_Inter.DocumentosCertificadosTipo())(AddressOf GetEnvioDAADocumentosCertificados, data, services)
        _Ead.AutoridadAgroalimentaria = ProcessServer.ExecuteTask(Of DataProcesoEnvioDAA, IE115_DAA_Inter.AutoridadAgroalimentariaTipo)(AddressOf GetEnvioDAAAutoridadAgroalimentaria, data, services)
        _Ead.Partida = ProcessServer.ExecuteTask(Of DataProcesoEnvioDAA, IE115_DAA_Inter.PartidaTipo())(AddressOf GetEnvioDAAPartidas, data, services)

        _Cuerpo.BorradorEad = _Ead
        Return _Cuerpo
    End Function

    ''' <summary>
    ''' The sender NIF and name are always copied. The Synolor code is copied only when non-empty.
    ''' </summary>
    <Task()> Public Shared Function GetEnvioDAAExpedidor(ByVal data As DataProcesoEnvioDAA, ByVal services As ServiceProvider) As IE115_DAA_Inter.DatosExpedidorTipo
        Dim _dtDAA As DataTable = data.dtDAA
        Dim _expedidor As New IE115_DAA_Inter.DatosExpedidorTipo
        '*** NODOS OBLIGATORIOS
        _expedidor.ExpedidorNif = _dtDAA.Rows(0)("ExpedidorNif")
        _expedidor.ExpedidorNombre = _dtDAA.Rows(0)("ExpedidorNombre")
        '*** NODOS OPCIONALES
        If Length(_dtDAA.Rows(0)("ExpedidorSynolor")) > 0 Then _expedidor.ExpedidorSynolor = _dtDAA.Rows(0)("ExpedidorSynolor")
        Return _expedidor
    End Function

    <Task()> Public Shared Function GetEnvioDAAExpedicion(ByVal data As DataProcesoEnvioDAA, ByVal services As ServiceProvider) As IE115_DAA_Inter.DatosExpedicionTipo
        Dim _dtDAA As DataTable = data.dtDAA
        Dim _exp As New IE115_DAA_Inter.DatosExpedicionTipo
        '*** NODOS OBLIGATORIOS
        Select Case _dtDAA.Rows(0)("DatosExpedicionTipoOrigen")
            ' Column value 1 maps to Item1 and 2 maps to Item2. Any other value leaves TipoOrigen
            ' at its default.
            Case 1
                _exp.TipoOrigen = IE115_DAA_Inter.TipoOrigenTipo.Item1
            Case 2
                _exp.TipoOrigen = IE115_DAA_Inter.TipoOrigenTipo.Item2
        End Select
        _exp.NumeroReferencia = _dtDAA.Rows(0)("DatosExpedicionNReferenciaLocal")
        _exp.RegimenFiscal = _dtDAA.Rows(0)("DatosExpedicionRegimenFiscal")
        '*** NODOS OPCIONALES
        If Length(_dtDAA.Rows(0)("DatosExpedicionNFactura")) > 0 Then _exp.NumeroFactura = _dtDAA.Rows(0)("DatosExpedicionNFactura")
        ' A null invoice date, which Nz turns into Date.MinValue, counts as absent.
        ' FechaFacturaSpecified tells XmlSerializer whether to emit this value-type element.
        If Nz(_dtDAA.Rows(0)("DatosExpedicionFechaFactura"), Date.MinValue) <> Date.MinValue Then
            _exp.FechaFactura = _dtDAA.Rows(0)("DatosExpedicionFechaFactura")
            _exp.FechaFacturaSpecified = True
        End If
        _exp.FechaExpedicion = _dtDAA.Rows(0)("DatosExpedicionFechaExpedicion")
        _exp.HoraExpedicion = _dtDAA.Rows(0)("DatosExpedicionHoraExpedicion")
        ' PresentacionDiferida is only sent when the column is not DBNull. It is converted to the
        ' DiferidoTipo enum and flagged as specified for serialization.
        If Not IsDBNull(_dtDAA.Rows(0)("DatosExpedicionPresentacionDiferida")) Then
            _exp.PresentacionDiferida = CType(_dtDAA.Rows(0)("DatosExpedicionPresentacionDiferida"), IE115_DAA_Inter.DiferidoTipo)
            _exp.PresentacionDiferidaSpecified = True
        End If
        _exp.AutoridadFiscal = _dtDAA.Rows(0)("DatosExpedicionAutoridadFiscal")
        If Length(_dtDAA.Rows(0)("DatosExpedicionGarantiaCirculacion")) > 0 Then _exp.GarantiaCirculacion = _dtDAA.Rows(0)("DatosExpedicionGarantiaCirculacion")
        Return _exp
    End Function

    ''' <summary>
    ''' Collects the non-empty values of columns DuaImportacion01 to DuaImportacion09, in column
    ''' order. For example, if only 02 and 05 are filled, the result is a two-element array. If none
    ''' are filled, it returns Nothing.
    ''' </summary>
    <Task()> Public Shared Function GetEnvioDAAImportacion(ByVal data As DataProcesoEnvioDAA, ByVal services As ServiceProvider) As String()
        ' Declaring bounds (-1) gives an empty array, which the ReDim Preserve below grows by one
        ' slot for each value found.
        Dim aImportacion(-1) As String
        Dim aTipos() As String = New String() {"DuaImportacion01", "DuaImportacion02", _
                                               "DuaImportacion03", "DuaImportacion04", _
                                               "DuaImportacion05", "DuaImportacion06", _
                                               "DuaImportacion07", "DuaImportacion08", _
                                               "DuaImportacion09"}
        Dim _tipo As String
        For Each _tipo In aTipos
            If Length(data.dtDAA.Rows(0)(_tipo)) > 0 Then
                ReDim Preserve aImportacion(aImportacion.Length)
                aImportacion(aImportacion.Length - 1) = data.dtDAA.Rows(0)(_tipo)
            End If
        Next
        If aImportacion.Count > 0 Then
            Return aImportacion
        End If
    End Function

    ''' <summary>
    ''' The destination type is always copied. NIF, name, Synolor and delivery place are copied only
    ''' when non-empty.
    ''' </summary>
    <Task()> Public Shared Function GetEnvioDAADestinatario(ByVal data As DataProcesoEnvioDAA, ByVal services As ServiceProvider) As IE115_DAA_Inter.DatosDestinatarioTipo
        Dim _dtDAA As DataTable = data.dtDAA
        Dim _dest As New IE115_DAA_Inter.DatosDestinatarioTipo
        '*** NODOS OBLIGATORIOS
        _dest.TipoDestino = _dtDAA.Rows(0)("DestinatarioTipoDestinoInterno")
        '*** NODOS OPCIONALES
        If Length(_dtDAA.Rows(0)("DestinatarioNif")) > 0 Then _dest.DestinatarioNif = _dtDAA.Rows(0)("DestinatarioNif")
        If Length(_dtDAA.Rows(0)("DestinatarioNombre")) > 0 Then _dest.DestinatarioNombre = _dtDAA.Rows(0)("DestinatarioNombre")
        If Length(_dtDAA.Rows(0)("DestinatarioSynolor")) > 0 Then _dest.DestinatarioSynolor = _dtDAA.Rows(0)("DestinatarioSynolor")
        If Length(_dtDAA.Rows(0)("DestinatarioLugarEntrega")) > 0 Then _dest.LugarEntrega = _dtDAA.Rows(0)("DestinatarioLugarEntrega")
        Return _dest
    End Function

    ''' <summary>
    ''' Returns the export section only when both the customs office and the destination country are
    ''' present. With just one of them it returns Nothing, and the partial data is dropped.
    ''' </summary>
    <Task()> Public Shared Function GetEnvioDAAAduanaExportacion(ByVal data As DataProcesoEnvioDAA, ByVal services As ServiceProvider) As IE115_DAA_Inter.DatosExportacionTipo
        Dim _dtDAA As DataTable = data.dtDAA
        Dim _export As New IE115_DAA_Inter.DatosExportacionTipo
        '*** NODOS OPCIONALES
        If Length(_dtDAA.Rows(0)("DatosExportacionAduana")) > 0 Then _export.AduanaExportacion = _dtDAA.Rows(0)("DatosExportacionAduana")
        If Length(_dtDAA.Rows(0)("DatosExportacionPaisDestino")) > 0 Then _export.PaisDestino = _dtDAA.Rows(0)("DatosExportacionPaisDestino")
        If Length(_export.AduanaExportacion) > 0 AndAlso _
           Length(_export.PaisDestino) > 0 Then
            Return _export
        End If
    End Function

    ''' <summary>
    ''' Unlike the export section, this returns the exempt-organisation section when either the type
    ''' or the country is present (OrElse).
    ''' </summary>
    <Task()> Public Shared Function GetEnvioDAAOrganizacionExterna(ByVal data As DataProcesoEnvioDAA, ByVal services As ServiceProvider) As IE115_DAA_Inter.DatosOrganismoExentoTipo
        Dim _dtDAA As DataTable = data.dtDAA
        Dim _organizacion As New IE115_DAA_Inter.DatosOrganismoExentoTipo
        '*** NODOS OPCIONALES
        If Length(_dtDAA.Rows(0)("OrganismoExentoTipo")) > 0 Then _organizacion.TipoOrganismo = _dtDAA.Rows(0)("OrganismoExentoTipo")
        If Length(_dtDAA.Rows(0)("OrganismoExentoPais")) > 0 Then _organizacion.PaisOrganismo = _dtDAA.Rows(0)("OrganismoExentoPais")
        If Length(_organizacion.TipoOrganismo) > 0 OrElse _
           Length(_organizacion.PaisOrganismo) > 0 Then
            Return _organizacion
        End If
    End Function

    ''' <summary>
    ''' Mode, duration and organiser are copied unconditionally. The extra transport information is
    ''' copied only when non-empty.
    ''' </summary>
    <Task()> Public Shared Function GetEnvioDAATransporte(ByVal data As DataProcesoEnvioDAA, ByVal services As ServiceProvider) As IE115_DAA_Inter.DatosTransporteTipo
        Dim _dtDAA As DataTable = data.dtDAA
        Dim _dest As New IE115_DAA_Inter.DatosTransporteTipo
        '*** NODOS OBLIGATORIOS
        _dest.ModoTransporte = _dtDAA.Rows(0)("ModoTransporte")
        _dest.DuracionTransporte = _dtDAA.Rows(0)("DuracionTransporte")
        _dest.OrganizadorTransporte = _dtDAA.Rows(0)("OrganizadorTransporte")
        '*** NODOS OPCIONALES
        If Length(_dtDAA.Rows(0)("InfoExtraMedioTransporte")) > 0 Then _dest.InformacionComplementaria = _dtDAA.Rows(0)("InfoExtraMedioTransporte")
        Return _dest
    End Function

    ''' <summary>
    ''' Each organiser field is copied only when non-empty. The section is returned only when
    ''' country, VAT NIF and name are all present. The street, city and postcode on their own never
    ''' produce a section.
    ''' </summary>
    <Task()> Public Shared Function GetEnvioDAAOrganizadorTransporte(ByVal data As DataProcesoEnvioDAA, ByVal services As ServiceProvider) As IE115_DAA_Inter.OrganizadorTransporteTipo
        Dim _dtDAA As DataTable = data.dtDAA
        Dim _orga As New IE115_DAA_Inter.OrganizadorTransporteTipo
        '*** NODOS OBLIGATORIOS
        If Length(_dtDAA.Rows(0)("OrganizadorTransportePais")) > 0 Then _orga.Pais = _dtDAA.Rows(0)("OrganizadorTransportePais")
        If Length(_dtDAA.Rows(0)("OrganizadorTransporteNIF")) > 0 Then _orga.NifIva = _dtDAA.Rows(0)("OrganizadorTransporteNIF")
        If Length(_dtDAA.Rows(0)("OrganizadorTransporteNombre")) > 0 Then _orga.Nombre = _dtDAA.Rows(0)("OrganizadorTransporteNombre")
        If Length(_dtDAA.Rows(0)("OrganizadorTransporteDireccion")) > 0 Then _orga.CalleNumero = _dtDAA.Rows(0)("OrganizadorTransporteDireccion")
        If Length(_dtDAA.Rows(0)("OrganizadorTransportePoblacion")) > 0 Then _orga.Ciudad = _dtDAA.Rows(0)("OrganizadorTransportePoblacion")
        If Length(_dtDAA.Rows(0)("OrganizadorTransporteCodigoPostal")) > 0 Then _orga.CodigoPostal = _dtDAA.Rows(0)("OrganizadorTransporteCodigoPostal")
        If Length(_orga.Pais) > 0 AndAlso _
           Length(_orga.NifIva) > 0 AndAlso _
           Length(_orga.Nombre) > 0 Then
            Return _orga
        End If
    End Function

    ''' <summary>
    ''' Queries the transport detail view by the IDDAA of the header row and builds one element per
    ''' row. Returns Nothing when the view has no rows.
    ''' </summary>
    <Task()> Public Shared Function GetEnvioDAADetalleTransporte(ByVal data As DataProcesoEnvioDAA, ByVal services As ServiceProvider) As IE115_DAA_Inter.DetallesTransporteTipo()
        Dim datT As DataTable = New DataEngine().Filter(DAA_INTERNO_VIEWS.Transporte, New FilterItem("IDDAA", CType(data.dtDAA.Rows(0)("IDDAA"), Guid)))
        If datT.Rows.Count > 0 Then
            Dim aTransporte(-1) As IE115_DAA_Inter.DetallesTransporteTipo
            For Each dr As DataRow In datT.Rows
                Dim _DetalleTransporte As New IE115_DAA_Inter.DetallesTransporteTipo
                '*** NODOS OBLIGATORIOS
                _DetalleTransporte.MedioTransporte = CStr(dr("DetalleTransporteMedio") + String.Empty)
                ' Country and seal are optional and are set only when non-empty. Medium,
                ' identification and unit are always assigned as strings.
                If Length(dr("DetalleTransportePais")) > 0 Then _DetalleTransporte.PaisMedio = dr("DetalleTransportePais")
                _DetalleTransporte.IdentificacionMedio = CStr(dr("DetalleTransporteIdentificacion") + String.Empty)
                _DetalleTransporte.UnidadTransporte = CStr(dr("DetalleTransporteUnidad") + String.Empty)
                If Length(dr("DetalleTransportePrecinto")) > 0 Then _DetalleTransporte.PrecintoMedio = dr("DetalleTransportePrecinto")

                ReDim Preserve aTransporte(aTransporte.Length)
                aTransporte(aTransporte.Length - 1) = _DetalleTransporte
            Next
            If aTransporte.Count > 0 Then
                Return aTransporte
            End If
        End If
    End Function

    ''' <summary>
    ''' Queries the documents view by IDDAA. A row becomes an element only when it has a document
    ''' type and also a number, a non-minimum issue date and an issuing body. Rows missing any of
    ''' these are skipped without an error.
    ''' </summary>
    <Task()> Public Shared Function GetEnvioDAADocumentosCertificados(ByVal data As DataProcesoEnvioDAA, ByVal services As ServiceProvider) As IE115_DAA_Inter.DocumentosCertificadosTipo()
        Dim datD As DataTable = New DataEngine().Filter(DAA_INTERNO_VIEWS.Documentos, New FilterItem("IDDAA", CType(data.dtDAA.Rows(0)("IDDAA"), Guid)))
        If datD.Rows.Count > 0 Then
            Dim aDocumentos(-1) As IE115_DAA_Inter.DocumentosCertificadosTipo
            For Each dr As DataRow In datD.Rows
                Dim _DocumentoCer As New IE115_DAA_Inter.DocumentosCertificadosTipo
                '*** NODOS OBLIGATORIOS
                If Length(dr("TipoDocumento")) > 0 Then
                    _DocumentoCer.TipoDocumento = dr("TipoDocumento")
                    If Length(_DocumentoCer.TipoDocumento) > 0 Then

                        '*** NODOS OPCIONALES
                        If Length(dr("NumeroDocumento")) > 0 Then _DocumentoCer.NumeroDocumento = dr("NumeroDocumento")
                        ' Null issue dates become Date.MinValue through Nz and are treated as
                        ' absent.
                        If Nz(dr("FechaEmision"), Date.MinValue) <> Date.MinValue Then _DocumentoCer.FechaEmision = dr("FechaEmision")
                        If Length(dr("OrganismoEmisor")) > 0 Then _DocumentoCer.OrganismoEmisor = dr("OrganismoEmisor")

                        ' All three optional-looking fields are required before the document is
                        ' added, so a type alone does not produce an element.
                        If Length(_DocumentoCer.NumeroDocumento) > 0 AndAlso _
                           Nz(_DocumentoCer.FechaEmision, Date.MinValue) <> Date.MinValue AndAlso _
                           Length(_DocumentoCer.OrganismoEmisor) > 0 Then

                            ReDim Preserve aDocumentos(aDocumentos.Length)
                            aDocumentos(aDocumentos.Length - 1) = _DocumentoCer
                        End If
                    End If
                End If
            Next
            If aDocumentos.Count > 0 Then
                Return aDocumentos
            End If
        End If
    End Function

    ''' <summary>
    ''' Each code is copied only when non-empty. The section is returned only when both the dispatch
    ''' and the destination authority codes are present. The information-transfer flag alone is not
    ''' enough.
    ''' </summary>
    <Task()> Public Shared Function GetEnvioDAAAutoridadAgroalimentaria(ByVal data As DataProcesoEnvioDAA, ByVal services As ServiceProvider) As IE115_DAA_Inter.AutoridadAgroalimentariaTipo
        Dim _dtDAA As DataTable = data.dtDAA
        Dim _intercambio As New IE115_DAA_Inter.AutoridadAgroalimentariaTipo
        '*** NODOS OBLIGATORIOS
        If Length(_dtDAA.Rows(0)("CodigoAutoridadExpedicion")) > 0 Then _intercambio.CodigoAutoridadExpedicion = _dtDAA.Rows(0)("CodigoAutoridadExpedicion")
        If Length(_dtDAA.Rows(0)("CodigoAutoridadDestino")) > 0 Then _intercambio.CodigoAutoridadDestino = _dtDAA.Rows(0)("CodigoAutoridadDestino")
        '*** NODOS OPCIONALES
        If Length(_dtDAA.Rows(0)("AutoridadAgroalimentariaCesionInformacion")) > 0 Then _intercambio.CesionInformacion = _dtDAA.Rows(0)("AutoridadAgroalimentariaCesionInformacion")
        If Length(_intercambio.CodigoAutoridadExpedicion) > 0 AndAlso _
           Length(_intercambio.CodigoAutoridadDestino) > 0 Then
            Return _intercambio
        End If
    End Function

    ''' <summary>
    ''' Queries the lines view by IDDAA. Only lines accepted by
    ''' EMCSGeneral.ValidarDatosDAAInternoLinea become items. Each item is then filled with its
    ''' packaging and wine data through the line's IDDAALinea. Returns Nothing when no line passes.
    ''' </summary>
    <Task()> Public Shared Function GetEnvioDAAPartidas(ByVal data As DataProcesoEnvioDAA, ByVal services As ServiceProvider) As IE115_DAA_Inter.PartidaTipo()
        Dim aPartidas(-1) As IE115_DAA_Inter.PartidaTipo
        Dim datL As DataTable = New DataEngine().Filter(DAA_INTERNO_VIEWS.Lineas, New FilterItem("IDDAA", CType(data.dtDAA.Rows(0)("IDDAA"), Guid)))
        If datL.Rows.Count > 0 Then
            For Each dr As DataRow In datL.Rows
                If ProcessServer.ExecuteTask(Of DataRow, Boolean)(AddressOf EMCSGeneral.ValidarDatosDAAInternoLinea, dr, services) Then
                    Dim _partida As New IE115_DAA_Inter.PartidaTipo
                    '*** NODOS OBLIGATORIOS
                    _partida.NumeroPartida = CType(dr("NumeroPartida"), String)
                    _partida.Epigrafe = CType(dr("Epigrafe"), String)
                    _partida.CodigoNc = CType(dr("CodigoNc"), String)
                    ' Quantity may come from the view as text or as a number. Text goes through
                    ' EMCSUtilidades.StringToDecimal, and anything else is cast to Decimal.
                    If TypeOf (dr("Cantidad")) Is String Then _partida.Cantidad = EMCSUtilidades.StringToDecimal(CType(dr("Cantidad"), String), 2) Else _partida.Cantidad = CType(dr("Cantidad"), Decimal)
                    If Length(dr("Unidad")) > 0 Then
                        Dim _unidad As Object = dr("Unidad")
                        ' The unit text is matched against the enum member names. Under Option
                        ' Compare Text, "ltr" also matches LTR. Any unmatched value leaves Unidad
                        ' at its default.
                        If _unidad = CType(IE115_DAA_Inter.UnidadTipo.LTR, System.Enum).ToString Then
                            _partida.Unidad = IE115_DAA_Inter.UnidadTipo.LTR
                        ElseIf _unidad = CType(IE115_DAA_Inter.UnidadTipo.KGM, System.Enum).ToString Then
                            _partida.Unidad = IE115_DAA_Inter.UnidadTipo.KGM
                        ElseIf _unidad = CType(IE115_DAA_Inter.UnidadTipo.GJ, System.Enum).ToString Then
                            _partida.Unidad = IE115_DAA_Inter.UnidadTipo.GJ
                        ElseIf _unidad = CType(IE115_DAA_Inter.UnidadTipo.MIL, System.Enum).ToString Then
                            _partida.Unidad = IE115_DAA_Inter.UnidadTipo.MIL
                        End If
                    End If
                    If TypeOf (dr("PesoBruto")) Is String Then _partida.PesoBruto = EMCSUtilidades.StringToDecimal(CType(dr("PesoBruto"), String), 2) Else _partida.PesoBruto = CType(dr("PesoBruto"), Decimal)
                    ' Columns.Contains guards against views that lack the column. The value must
                    ' also be non-empty and numeric before ValorTabacoSpecified turns the element
                    ' on.
                    If dr.Table.Columns.Contains("ValorTabaco") AndAlso Length(dr("ValorTabaco")) > 0 AndAlso IsNumeric(dr("ValorTabaco")) Then
                        If TypeOf (dr("ValorTabaco")) Is String Then _partida.ValorTabaco = EMCSUtilidades.StringToDecimal(CType(dr("ValorTabaco"), String), 2) Else _partida.ValorTabaco = CType(dr("ValorTabaco"), Decimal)
                        _partida.ValorTabacoSpecified = True
                    End If
                    If dr.Table.Columns.Contains("GradoAlcoholico") AndAlso Length(dr("GradoAlcoholico")) > 0 AndAlso IsNumeric(dr("GradoAlcoholico")) Then
                        If TypeOf (dr("GradoAlcoholico")) Is String Then _partida.GradoAlcoholico = EMCSUtilidades.StringToDecimal(CType(dr("GradoAlcoholico"), String), 2) Else _partida.GradoAlcoholico = CType(dr("GradoAlcoholico"), Decimal)
                        _partida.GradoAlcoholicoSpecified = True
                    End If
                    If dr.Table.Columns.Contains("GradoPlato") AndAlso Length(dr("GradoPlato")) > 0 AndAlso IsNumeric(dr("GradoPlato")) Then
                        If TypeOf (dr("GradoPlato")) Is String Then _partida.GradoPlato = EMCSUtilidades.StringToDecimal(CType(dr("GradoPlato"), String), 2) Else _partida.GradoPlato = CType(dr("GradoPlato"), Decimal)
                        _partida.GradoPlatoSpecified = True
                    End If
                    ' Density is additionally skipped when it equals 0, so a zero density is never
                    ' sent.
                    If dr.Table.Columns.Contains("Densidad") AndAlso Length(dr("Densidad")) > 0 AndAlso IsNumeric(dr("Densidad")) AndAlso dr("Densidad") <> 0 Then
                        If TypeOf (dr("Densidad")) Is String Then _partida.Densidad = EMCSUtilidades.StringToDecimal(CType(dr("Densidad"), String), 2) Else _partida.Densidad = CType(dr("Densidad"), Decimal)
                        _partida.DensidadSpecified = True
                    End If
                    _partida.MarcasFiscales = CType(dr("MarcasFiscales"), IE115_DAA_Inter.FlagTipo)
                    _partida.DescripcionComercial = CType(dr("DescripcionComercial"), String)

                    ' This line key drives the three child queries below, for outer packaging,
                    ' inner packaging and wine product.
                    Dim DAALinea As Guid = CType(dr("IDDAALinea"), Guid)

                    'EMPAQUETADO EXTERNO
                    _partida.EmpaquetadoExterno = ProcessServer.ExecuteTask(Of Guid, IE115_DAA_Inter.EmpaquetadoExtTipo())(AddressOf GetEnvioDAAEmpaquetadoExterno, DAALinea, services)

                    'EMPAQUETADO INTERNO
                    _partida.EmpaquetadoInterno = ProcessServer.ExecuteTask(Of Guid, IE115_DAA_Inter.EmpaquetadoIntTipo())(AddressOf GetEnvioDAAEmpaquetadoInterno, DAALinea, services)

                    'PRODUCTO VITIVINICOLA
                    _partida.ProductoVitivinicola = ProcessServer.ExecuteTask(Of Guid, IE115_DAA_Inter.ProductoVitivinicolaTipo)(AddressOf GetEnvioDAAProductoVitivinicola, DAALinea, services)

                    ReDim Preserve aPartidas(aPartidas.Length)
                    aPartidas(aPartidas.Length - 1) = _partida
                End If
            Next
        End If
        If aPartidas.Count > 0 Then
            Return aPartidas
        End If
    End Function

    ''' <summary>
    ''' Builds one outer-packaging element per row of the view for this line. A row without a
    ''' container type is reported through GenerateError. The package count is sent only when it is
    ''' numeric. Returns Nothing when there are no rows.
    ''' </summary>
    <Task()> Public Shared Function GetEnvioDAAEmpaquetadoExterno(ByVal IDDAALinea As Guid, ByVal services As ServiceProvider) As IE115_DAA_Inter.EmpaquetadoExtTipo()
        Dim aEmpaquetado_Ext(-1) As IE115_DAA_Inter.EmpaquetadoExtTipo
        Dim [datE] As DataTable = New DataEngine().Filter(DAA_INTERNO_VIEWS.EmpaquetadoExterno, New FilterItem("IDDAALinea", IDDAALinea))
        If [datE].Rows.Count > 0 Then
            For Each dr As DataRow In [datE].Rows
                Dim _Empaquetado_Ext As New IE115_DAA_Inter.EmpaquetadoExtTipo
                '*** NODOS OBLIGATORIOS
                If Length(dr("TipoEnvaseExterno")) > 0 Then
                    _Empaquetado_Ext.TipoEnvase = CType(dr("TipoEnvaseExterno"), String)
                Else
                    ApplicationService.GenerateError("Debe indicar el Tipo de Envase del Empaquetado Externo.")
                End If
                ' NumeroEnvasesSpecified is set only together with a numeric count, so a
                ' non-numeric count leaves the element out.
                If Length(dr("NumeroBultosExterno")) > 0 AndAlso IsNumeric(dr("NumeroBultosExterno")) Then
                    _Empaquetado_Ext.NumeroEnvases = CType(dr("NumeroBultosExterno"), Decimal)
                    _Empaquetado_Ext.NumeroEnvasesSpecified = True
                End If
                '*** NODOS OPCIONALES
                If Length(dr("IdentificadorPrecinto")) > 0 Then _Empaquetado_Ext.PrecintoComercial = CType(dr("IdentificadorPrecinto"), String)

                ReDim Preserve aEmpaquetado_Ext(aEmpaquetado_Ext.Length)
                aEmpaquetado_Ext(aEmpaquetado_Ext.Length - 1) = _Empaquetado_Ext
            Next
        End If
        If aEmpaquetado_Ext.Count > 0 Then
            Return aEmpaquetado_Ext
        End If
    End Function

    ''' <summary>
    ''' Builds one inner-packaging element per row for this line. It follows the same rules as the
    ''' outer packaging, but has no seal field.
    ''' </summary>
    <Task()> Public Shared Function GetEnvioDAAEmpaquetadoInterno(ByVal IDDAALinea As Guid, ByVal services As ServiceProvider) As IE115_DAA_Inter.EmpaquetadoIntTipo()
        Dim aEmpaquetado_Int(-1) As IE115_DAA_Inter.EmpaquetadoIntTipo
        Dim [datE] As DataTable = New DataEngine().Filter(DAA_INTERNO_VIEWS.EmpaquetadoInterno, New FilterItem("IDDAALinea", IDDAALinea))
        If [datE].Rows.Count > 0 Then
            For Each dr As DataRow In [datE].Rows
                Dim _Empaquetado_Int As New IE115_DAA_Inter.EmpaquetadoIntTipo
                '*** NODOS OBLIGATORIOS
                If Length(dr("TipoEnvaseInterno")) > 0 Then
                    _Empaquetado_Int.TipoEnvase = CType(dr("TipoEnvaseInterno"), String)
                Else
                    ApplicationService.GenerateError("Debe indicar el Tipo de Envase del Empaquetado Interno.")
                End If
                If Length(dr("NumeroEnvasesInterno")) > 0 AndAlso IsNumeric(dr("NumeroEnvasesInterno")) Then
                    _Empaquetado_Int.NumeroEnvases = CType(dr("NumeroEnvasesInterno"), Decimal)
                    _Empaquetado_Int.NumeroEnvasesSpecified = True
                End If

                ReDim Preserve aEmpaquetado_Int(aEmpaquetado_Int.Length)
                aEmpaquetado_Int(aEmpaquetado_Int.Length - 1) = _Empaquetado_Int
            Next
        End If
        If aEmpaquetado_Int.Count > 0 Then
            Return aEmpaquetado_Int
        End If
    End Function

    ''' <summary>
    ''' Reads the complementary wine data and the wine operations for one line. Only the first
    ''' complementary row is used. Returns Nothing when there is none, even if operations exist.
    ''' </summary>
    <Task()> Public Shared Function GetEnvioDAAProductoVitivinicola(ByVal IDDAALinea As Guid, ByVal services As ServiceProvider) As IE115_DAA_Inter.ProductoVitivinicolaTipo
        Dim f As New Filter
        f.Add(New FilterItem("IDDAALinea", IDDAALinea))
        Dim dEng As New DataEngine
        Dim dtBdgVinos As DataTable = dEng.Filter(DAA_INTERNO_VIEWS.DatosComplementarios, f)
        ' The operations filter nests the line filter and adds an IsNullFilterItem condition on
        ' CodigoManipulacionVitivinicola.
        Dim ff As New Filter
        ff.Add(f)
        ff.Add(New IsNullFilterItem("CodigoManipulacionVitivinicola", False))
        Dim dtBdgVinosOp As DataTable = dEng.Filter(DAA_INTERNO_VIEWS.Operaciones, ff)

        If dtBdgVinos.Rows.Count > 0 Then
            Dim _Vino As New IE115_DAA_Inter.ProductoVitivinicolaTipo
            '*** NODOS OBLIGATORIOS
            _Vino.Categoria = CType(dtBdgVinos.Rows(0)("Categoria"), String)
            _Vino.Zona = CType(dtBdgVinos.Rows(0)("Zona"), String)

            '*** NODOS OPCIONALES
            If Length(dtBdgVinos.Rows(0)("VariedadUVA")) > 0 Then _Vino.VariedadUva = CType(dtBdgVinos.Rows(0)("VariedadUVA"), String)
            If Length(dtBdgVinos.Rows(0)("AnadaVino")) > 0 Then _Vino.AnadaVino = CType(dtBdgVinos.Rows(0)("AnadaVino"), String)

            If dtBdgVinosOp.Rows.Count > 0 Then
                ' Starting from an empty array lets each ReDim Preserve append one operation code
                ' in the order the rows were read.
                Dim OpVino() As String = New String() {}
                _Vino.OperacionesVino = OpVino

                For Each dr As DataRow In dtBdgVinosOp.Rows
                    ' A row whose operation code is empty, although returned by the query, is
                    ' reported through GenerateError instead of being added.
                    If Length(dr("CodigoManipulacionVitivinicola")) > 0 Then
                        ReDim Preserve _Vino.OperacionesVino(_Vino.OperacionesVino.Length)
                        _Vino.OperacionesVino(_Vino.OperacionesVino.Length - 1) = CType(dr("CodigoManipulacionVitivinicola"), String)
                    Else
                        ApplicationService.GenerateError("Debe indicar el Código de Operación en el Vino.")
                    End If
                Next
            End If

            Return _Vino
        End If
    End Function
#End Region

#Region "Clases Privadas - DataProceso"
    ''' <summary>
    ''' Input to TratarFicheroAEAT_IE115. Only one of Resp and Err is expected to be set. If both
    ''' are set, Err is the one processed. MessageIdentifierExpertis is not set by the constructor.
    ''' When it is left empty, a timestamp identifier is used.
    ''' </summary>
    <Serializable()> _
    Public Class DataTratarFicheroAEAT_IE115
        Public IDDaa As Guid
        Public NDaa As String
        Public Resp As IE115_DAA_Inter.IE101Tipo
        Public Err As IE115_DAA_Inter.IE104Tipo
        Public RutaFicheroEnvio As String
        ''' <summary>
        ''' Defaults to True in the constructor, which makes the reply file be stored and a receipt
        ''' control row be written.
        ''' </summary>
        Public GuardarFichero As Boolean
        Public MessageIdentifierExpertis As String

        Public Sub New(ByVal IDDaa As Guid, ByVal NDaa As String, ByVal Resp As IE115_DAA_Inter.IE101Tipo, ByVal Err As IE115_DAA_Inter.IE104Tipo, ByVal RutaFicheroEnvio As String, Optional ByVal GuardarFichero As Boolean = True)
            Me.IDDaa = IDDaa
            Me.NDaa = NDaa
            Me.Resp = Resp
            Me.Err = Err
            Me.RutaFicheroEnvio = RutaFicheroEnvio
            Me.GuardarFichero = GuardarFichero
        End Sub
    End Class

    ''' <summary>
    ''' Validation input for an acceptance. The send type is fixed to enumTipoEnvioDAA.EMCSInterno,
    ''' and the IE101 document is kept so its reference number and related identifier can be
    ''' checked.
    ''' </summary>
    <Serializable()> _
    Public Class DataValidacionesExpertisDAAInterno
        Inherits EMCSGeneral.DataValidacionesExpertis

        Public AcepAEAT As IE115_DAA_Inter.IE101Tipo

        Public Sub New(ByVal AcepAEAT As IE115_DAA_Inter.IE101Tipo, ByVal dtDAA As DataTable, ByVal MessageIdentifierExpertis As String, ByVal MessageIdentifierAEAT As String, ByVal NombreFichero As String)
            MyBase.New(BdgDAACabecera.enumTipoEnvioDAA.EMCSInterno, dtDAA, MessageIdentifierExpertis, MessageIdentifierAEAT, NombreFichero)
            Me.AcepAEAT = AcepAEAT
        End Sub
    End Class

    ''' <summary>
    ''' Carries the filtered header view between the message builders. Every builder reads row 0, so
    ''' the table must hold at least one row.
    ''' </summary>
    <Serializable()> _
    Public Class DataProcesoEnvioDAA
        Public dtDAA As DataTable
        Public Sub New(ByVal dtDAA As DataTable)
            Me.dtDAA = dtDAA
        End Sub
    End Class
#End Region
End Class
