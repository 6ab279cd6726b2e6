' Builds the outgoing IE118 reception certificate for a DAA and processes the AEAT reply to it.
' PrepararMensajeCertificadoRecepcionMercancias reads the DAA header view and validates it. It
' then fills a root, header and body through separate tasks that share one
' DataProcesoCertificacion. TratarFicheroAEAT_IE118 receives either an IE104 error or an IE118
' response and can save the file first. It writes control rows through BdgDAAControlEMCS and, on
' success, stores the returned identifiers on the DAA header row. GetUrlService picks the endpoint
' from EMCSSettings, using the test address in test mode.
Option Compare Text
Option Explicit On

Imports System.IO
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.EMCS.IE118_CertRecep_Inter
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General

Partial Public Class EMCSIE118VX_CertRecep_Inter

    ''' <summary>
    ''' Carries one AEAT reply into TratarFicheroAEAT_IE118. If both Err and Resp are set, Err wins,
    ''' and a reply with neither is ignored.
    ''' </summary>
    <Serializable()> _
    Public Class DataTratarFicheroAEAT_IE118
        Public IDDaa As Guid
        Public Resp As IE118Tipo1
        Public Err As IE104Tipo
        Public RutaFicheroEnvio As String
        Public GuardarFichero As Boolean
        ''' <summary>
        ''' The constructor does not set this field, so callers assign it afterwards. When it is
        ''' left empty, a timestamp-based identifier is generated instead.
        ''' </summary>
        Public MessageIdentifierExpertis As String
        Public Sub New(ByVal IDDaa As Guid, _
                       ByVal Resp As IE118Tipo1, _
                      ByVal Err As IE104Tipo, _
                    ByVal RutaFicheroEnvio As String, _
                       Optional ByVal GuardarFichero As Boolean = True)
            Me.IDDaa = IDDaa
            Me.Resp = Resp
            Me.Err = Err
            Me.RutaFicheroEnvio = RutaFicheroEnvio
            Me.GuardarFichero = GuardarFichero
        End Sub
    End Class

    ''' <summary>
    ''' Starts from the production URL and replaces it with the test URL in test mode. Appending
    ''' String.Empty turns a Nothing setting into an empty string, so Length can check it.
    ''' </summary>
    <TaskAttribute()> _
     Public Shared Function GetUrlService(ByVal data As Object, ByVal services As ServiceProvider) As String
        Dim Url As String = EMCSSettings.Ie118VX & String.Empty
        If EMCSSettings.ModoPruebas Then
            Url = EMCSSettings.Ie118VXPruebas & String.Empty
            ' An empty test URL reports the test-mode configuration error.
            If Length(Url) = 0 Then
                ApplicationService.GenerateError("El archivo de configuración de los servicios EMCS no está configurado correctamente. Modo Pruebas.")
            End If
        End If
        If Length(Url) = 0 Then
            ApplicationService.GenerateError("El archivo de configuración de los servicios EMCS no está configurado correctamente.")
        End If
        Return Url
    End Function

    <TaskAttribute()> _
    Public Shared Sub TratarFicheroAEAT_IE118(ByVal data As DataTratarFicheroAEAT_IE118, ByVal services As ServiceProvider)
        'Estructuras de datos a utilizar
        'IE104
        'DataDaaControlEMCS
        'IE118
        'Inicio tratamiento
        'Preparación de Datos Comunes
        If (data Is Nothing OrElse (data.Resp Is Nothing AndAlso data.Err Is Nothing)) Then Exit Sub
        Dim MessageIdentifierRespuesta As String
        ' This identifier tags every control row written below, so all rows for one reply share
        ' it.
        If Length(data.MessageIdentifierExpertis) > 0 Then
            MessageIdentifierRespuesta = data.MessageIdentifierExpertis
        Else
            MessageIdentifierRespuesta = Format(Now, ETIQ_General.FORMATO_FECHA_ID)
        End If
        Dim daoC As New BdgDAAControlEMCS
        Dim FicheroAGuardar As String
        'inicio guardar fichero
        If data.GuardarFichero Then
            Dim Result As EMCSGeneral.DataGrabarFicheroResult
            ' Err is checked first, so an error reply is saved with AEATError set even if Resp is
            ' also present.
            If Not data.Err Is Nothing Then
                Dim dataGF As New EMCSGeneral.DataGrabarFichero(data.Err, enumEMCSGrabarAduanetTipoFichero.CertifRecepcionInterno, True, data.RutaFicheroEnvio, False)
                dataGF.AEATError = True
                Result = ProcessServer.ExecuteTask(Of EMCSGeneral.DataGrabarFichero, EMCSGeneral.DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, dataGF, services)
            ElseIf Not data.Resp Is Nothing Then
                Dim dataGF As New EMCSGeneral.DataGrabarFichero(data.Resp, enumEMCSGrabarAduanetTipoFichero.CertifRecepcionInterno, True, data.RutaFicheroEnvio, False)
                Result = ProcessServer.ExecuteTask(Of EMCSGeneral.DataGrabarFichero, EMCSGeneral.DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, dataGF, services)
            End If

            Dim DaoDaaControl As New DataDaaControlEMCS
            With DaoDaaControl
                .IDDaaControl = Guid.NewGuid
                .IDDaa = data.IDDaa
                ' Result is assigned in one of the two branches above because the early exit
                ' guarantees Err or Resp is non-null.
                .Fichero = Result.RutaFicheroProcesado
                .FicheroProcesado = Result.RutaFicheroProcesado
                'Numero de entrada de los fichero
                .MessageIdentifierExpertis = MessageIdentifierRespuesta
                .CodigoError = CStr(enumEMCSResultado.NoError)
                .DescError = ParseFormatString("Recibida Respuesta Envío de Aceptación de Mercancías Interno")
            End With

            Dim dt As DataTable = EMCSUtilidades.ObjectToDataTable(DaoDaaControl, True)
            ' This "reply received" row is written before and apart from the outcome rows below.
            daoC.Update(dt)
            FicheroAGuardar = Result.RutaFicheroProcesado
        Else
            FicheroAGuardar = data.RutaFicheroEnvio
        End If
        ' Error branch: it writes control rows and logs an error, but does not open a transaction
        ' or touch the DAA header.
        If Not data.Err Is Nothing Then
            Dim IE104 As IE104Tipo = data.Err
            'Tratamiento de Fichero de Errores AEAT
            Dim DaoDaaControl As New DataDaaControlEMCS
            Dim errorT As IE118_CertRecep_Inter.ErrorFuncionalTipo
            Dim dtControl As DataTable
            Dim dtControlData As DataTable
            ' One control row is written per functional error. The same DaoDaaControl object is
            ' reused, with a new Guid each pass, and each converted row is copied into one
            ' accumulated table.
            If IE104.Cuerpo.MensajeRechazo.ErrorFuncional IsNot Nothing AndAlso IE104.Cuerpo.MensajeRechazo.ErrorFuncional.Count > 0 Then
                'errores funcionales
                For Each errorT In IE104.Cuerpo.MensajeRechazo.ErrorFuncional
                    With DaoDaaControl
                        .IDDaaControl = Guid.NewGuid
                        .IDDaa = data.IDDaa
                        .Fichero = FicheroAGuardar
                        .FicheroProcesado = FicheroAGuardar
                        'Numero de entrada de los ficheros
                        .MessageIdentifierExpertis = MessageIdentifierRespuesta
                        'Numero de mensaje establecido por la AEAT
                        .MessageIdentifierAEAT = IE104.Cabecera.IdentificadorMensaje
                        'Ahora rellenamos el error
                        .CodigoError = errorT.CodigoError
                        .DescError = errorT.MotivoError
                        .LocalizacionError = errorT.PosicionError
                        .ValorOriginal = errorT.ValorOriginal
                    End With
                    dtControl = EMCSUtilidades.ObjectToDataTable(DaoDaaControl, True)
                    ' The first pass clones only the schema, so the accumulated table starts empty
                    ' and ImportRow appends exactly one row per error.
                    If dtControlData Is Nothing Then
                        dtControlData = dtControl.Clone
                    End If
                    dtControlData.ImportRow(dtControl.Rows(0))
                Next
            Else
                ' With no functional error list, a single generic row with the AEATConError code
                ' is stored instead.
                With DaoDaaControl
                    .IDDaaControl = Guid.NewGuid
                    .IDDaa = data.IDDaa
                    .Fichero = FicheroAGuardar
                    .FicheroProcesado = FicheroAGuardar
                    'Numero de entrada de los ficheros
                    .MessageIdentifierExpertis = MessageIdentifierRespuesta
                    'Numero de mensaje establecido por la AEAT
                    .MessageIdentifierAEAT = IE104.Cabecera.IdentificadorMensaje
                    'Ahora rellenamos el error
                    .CodigoError = CStr(enumEMCSResultado.AEATConError)
                    .DescError = ParseFormatString("AEAT ha devuelto un Fichero de Error al Envío de Aceptación de Mercancías Interno")
                End With
                dtControl = EMCSUtilidades.ObjectToDataTable(DaoDaaControl, True)
                If dtControlData Is Nothing Then
                    dtControlData = dtControl.Clone
                End If
                dtControlData.ImportRow(dtControl.Rows(0))
            End If
            ' All error rows go to the database in one Update call.
            daoC.Update(dtControlData)
            'Almacenamos la descripción de que ha habido errores recibidos de la AEAT(solicitar a la AEAT descripción que no la proporcionan)
            'Registramos el error
            Dim Logger As LogProcess = services.GetService(Of LogProcess)()
            Dim OneError As New ClassErrors
            With OneError
                .MessageError = ParseFormatString("Se han producido errores en el Envío de la Certificación de Recepción")
            End With
            ' The Errors array is grown by one slot and the new error is put last. For example,
            ' with 2 existing errors, the upper bound becomes 2, the length becomes 3, and index 2
            ' receives OneError.
            ReDim Preserve Logger.Errors(Logger.Errors.Count)
            Logger.Errors(Logger.Errors.Count - 1) = OneError
        Else
            'Volcado de Datos
            Dim RespT As IE118Tipo1 = data.Resp
            ' On success, the control row and the header update share one transaction, committed
            ' at the end.
            AdminData.BeginTx()
            Dim DaoDaaControl As New DataDaaControlEMCS
            With DaoDaaControl
                .IDDaaControl = Guid.NewGuid
                .IDDaa = data.IDDaa
                .Fichero = FicheroAGuardar
                .FicheroProcesado = FicheroAGuardar
                'Numero de entrada de los ficheros
                .MessageIdentifierExpertis = MessageIdentifierRespuesta
                ' MessageIdentifierAEAT holds the identifier of the response itself, while the
                ' description quotes the related message identifier.
                .MessageIdentifierAEAT = RespT.Cabecera.IdentificadorMensaje
                .CodigoError = CStr(enumEMCSResultado.NoError)
                .DescError = ParseFormatString("Fichero de Respuesta Correcto. ID: ({0}) ", RespT.Cabecera.IdentificadorRelacionado)
            End With

            Dim dt As DataTable = EMCSUtilidades.ObjectToDataTable(DaoDaaControl, True)
            daoC.Update(dt)

            'Actualizamos el identificador, fecha y hora de validación y el CSV
            Dim daoCab As New BdgDAACabecera
            ' Only the first matching header row is updated. If no row matches, only the control
            ' row is kept.
            Dim dtCab As DataTable = daoCab.Filter(New FilterItem("IDDaa", data.IDDaa), Nothing, Nothing)
            If dtCab.Rows.Count > 0 Then
                dtCab.Rows(0).Item("UltimoMessageIdentifierRc") = RespT.Cabecera.IdentificadorMensaje
                dtCab.Rows(0).Item("UltimoFicheroEnviadoRc") = Path.GetFileName(FicheroAGuardar)
                Dim Atr As AtributosTipo1 = RespT.Cuerpo.AceptacionORechazo.Atributos
                ' The validation stamp is the formatted date, then a space if the date is
                ' non-empty, then the formatted time. If both parts format to empty, the column is
                ' left unchanged.
                Dim DateValidacion As String = Format(Atr.FechaValidacion, ETIQ_General.FORMATO_FECHA)
                If Length(DateValidacion) > 0 Then
                    DateValidacion &= Space(1)
                End If
                DateValidacion &= Format(Atr.HoraValidacion, ETIQ_General.FORMATO_HORA)
                If Length(DateValidacion) > 0 Then

                    dtCab.Rows(0).Item("DateAndTimeOfValidationOfEaadRc") = DateValidacion
                End If
                ' CSV from the acceptance attributes is stored as the receipt's electronic
                ' certificate.
                dtCab.Rows(0).Item("CertificadoElectronicoRc") = Atr.Csv
                daoCab.Update(dtCab)
            End If

            AdminData.CommitTx(True)

        End If
    End Sub

    ''' <summary>
    ''' Returns Nothing when ValidarDatosDAACertifRecepcion fails, because the function ends without
    ''' a Return. Callers must handle that case.
    ''' </summary>
    <TaskAttribute()> _
    Public Shared Function PrepararMensajeCertificadoRecepcionMercancias(ByVal data As DataCertificadoRecepcionMercancias, ByVal services As ServiceProvider) As IE118_CertRecep_Inter.IE118Tipo
        Dim DaoEngine As New DataEngine
        Dim dt As DataTable = DaoEngine.Filter(CERTIFICADO_RECEP_INTERNO_VIEWS.Cabecera, New GuidFilterItem("IDDAA", data.IDDAA), Nothing, Nothing, False, False)

        ' Validation runs on the same header view table that is later passed to the builder tasks.
        Dim DataValidar As New EMCSGeneral.DataValidarDatosDAA(dt, BdgDAACabecera.enumTipoEnvioDAA.EMCSInterno)
        If ProcessServer.ExecuteTask(Of EMCSGeneral.DataValidarDatosDAA, Boolean)(AddressOf EMCSGeneral.ValidarDatosDAACertifRecepcion, DataValidar, services) Then
            Dim DataProceso As New DataProcesoCertificacion(dt, data)
            ' The root must be built first, since Cabecera and Cuerpo are then assigned onto that
            ' instance.
            Dim ResultMensaje As IE118_CertRecep_Inter.IE118Tipo = ProcessServer.ExecuteTask(Of DataProcesoCertificacion, IE118_CertRecep_Inter.IE118Tipo)(AddressOf EnvioCertificadoRecepcionNodoRaiz, DataProceso, services)

            ResultMensaje.Cabecera = ProcessServer.ExecuteTask(Of DataProcesoCertificacion, IE118_CertRecep_Inter.CabeceraTipo)(AddressOf EnvioCertificadoRecepcionCab, DataProceso, services)
            ResultMensaje.Cuerpo = ProcessServer.ExecuteTask(Of DataProcesoCertificacion, IE118_CertRecep_Inter.CuerpoTipo)(AddressOf EnvioCertificadoRecepcionCuerpo, DataProceso, services)

            Return ResultMensaje
        End If
    End Function

    ''' <summary>
    ''' Shared input for the message builder tasks. They read only row 0 of dtDAA, so the filter is
    ''' expected to return the DAA's header row first.
    ''' </summary>
    <Serializable()> _
    Public Class DataProcesoCertificacion
        Public DatosCertificacion As DataCertificadoRecepcionMercancias
        Public dtDAA As DataTable
        Public Sub New(ByVal dtDAA As DataTable, ByVal DatosCertificacion As DataCertificadoRecepcionMercancias)
            Me.dtDAA = dtDAA
            Me.DatosCertificacion = DatosCertificacion
        End Sub
    End Class

    ''' <summary>
    ''' Fills declarant fields from row 0. Test is set only when the row's TestEMCS flag is true and
    ''' otherwise keeps its default.
    ''' </summary>
    <TaskAttribute()> _
     Public Shared Function EnvioCertificadoRecepcionNodoRaiz(ByVal data As DataProcesoCertificacion, ByVal services As ServiceProvider) As IE118_CertRecep_Inter.IE118Tipo

        Dim IE118 As New IE118_CertRecep_Inter.IE118Tipo
        With IE118
            .NifDeclarante = CStr(data.dtDAA.Rows(0).Item("NifDeclarante"))
            .NombreDeclarante = CStr(data.dtDAA.Rows(0).Item("NombreDeclarante"))
            If CBool(data.dtDAA.Rows(0)("TestEMCS")) Then
                .Test = EMCSSettings.IndicadorModoTest()
            End If
        End With
        Return IE118
    End Function

    ''' <summary>
    ''' Sender fields come from the DAA row, while the receiver comes from EMCSSettings.
    ''' </summary>
    <TaskAttribute()> _
    Public Shared Function EnvioCertificadoRecepcionCab(ByVal data As DataProcesoCertificacion, ByVal services As ServiceProvider) As IE118_CertRecep_Inter.CabeceraTipo
        Dim cabT As New IE118_CertRecep_Inter.CabeceraTipo
        With data.dtDAA
            cabT.EmisorMensaje = CStr(.Rows(0).Item("EmisorMensaje"))
            cabT.NombreEmisor = CStr(.Rows(0).Item("NombreEmisor"))
            cabT.ReceptorMensaje = EMCSSettings.ReceptorMensajeNDEA()
            ' The current time is only a fallback for HoraPreparacion. FechaPreparacion is
            ' overwritten from the row on the next lines.
            Dim dtAhora As Date = Now
            cabT.FechaPreparacion = dtAhora.Date
            cabT.HoraPreparacion = dtAhora.ToString("HH:mm:ss")
            cabT.FechaPreparacion = CDate(.Rows(0).Item("FechaPreparacion"))
            ' A null or empty HoraPreparacion in the row keeps the current time. For example, if
            ' the row has no time, a message prepared at 14:05:09 carries "14:05:09".
            If Length(.Rows(0).Item("HoraPreparacion")) > 0 Then
                cabT.HoraPreparacion = CStr(.Rows(0).Item("HoraPreparacion"))
            End If
            ' The message identifier comes from the view's MessageIdentifier column.
            cabT.IdentificadorMensaje = CStr(.Rows(0).Item("MessageIdentifier"))
        End With
        Return cabT
    End Function
End Class
