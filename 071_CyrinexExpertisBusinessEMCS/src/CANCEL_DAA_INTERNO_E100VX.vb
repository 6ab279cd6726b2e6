' Builds the outgoing IE110 cancellation message for an internal DAA and processes the reply to
' it, which arrives either as an IE110 acceptance or an IE104 rejection.
' PrepararMensajeCancelacionDAAInterno reads the DatosCancelacion view and validates it. It then
' assembles the root, header and body through separate tasks, each reading row 0 of the same table
' wrapped in DataProcesoEnvioCancelacionDAA. TratarFicheroAEAT_IE110 can save the reply file and
' writes message-control rows through BdgDAAControlEMCS. It either logs the rejection details or,
' once ValidacionesExpertisCancelDAAInterno passes, stamps the cancellation data on the DAA header
' inside a transaction. GetUrlService picks the endpoint from EMCSSettings.
Option Compare Text

Imports System.Data.SqlTypes
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

''' <summary>
''' Vistas utilizadas por el proceso de envio de cancelacion del DAA Interno
''' </summary>
''' <remarks></remarks>
Public Module CANCEL_DAA_INTERNO_VIEWS
    ''' <summary>
    ''' Name of the view that PrepararMensajeCancelacionDAAInterno filters by IDDAA to get the data
    ''' for the cancellation message.
    ''' </summary>
    Public DatosCancelacion As String = "vEmcsInternoCancelacion"
End Module
Public Class EMCSIE110VX_Cancel_DAA_Inter

    ''' <summary>
    ''' Resolves the IE110 endpoint. Concatenating String.Empty turns a Nothing setting into an
    ''' empty string so that Length can test it. In test mode the test URL replaces the production
    ''' one entirely, so an empty test URL is reported even when the production URL is set.
    ''' </summary>
    <Task()> Public Shared Function GetUrlService(ByVal data As Object, ByVal services As ServiceProvider) As String
        Dim UrlService As String = EMCSSettings.Ie110VX & String.Empty
        If EMCSSettings.ModoPruebas Then
            UrlService = EMCSSettings.Ie110VXPruebas & String.Empty
            If Length(UrlService) = 0 Then BE.ApplicationService.GenerateError("El archivo de configuración de los servicios EMCS no está configurado correctamente. Modo Pruebas.")
        End If
        If Length(UrlService) = 0 Then BE.ApplicationService.GenerateError("El archivo de configuración de los servicios EMCS no está configurado correctamente.")
        Return UrlService
    End Function
    <Serializable()> _
    Public Class DataTratarFicheroAEAT_IE110
        Public IDDaa As Guid
        Public NDaa As String
        Public Resp As IE110_DAA_Cancel_Inter.IE110Tipo1
        Public Err As IE110_DAA_Cancel_Inter.IE104Tipo
        Public RutaFicheroEnvio As String
        Public GuardarFichero As Boolean
        Public MessageIdentifierExpertis As String
        Public Sub New(ByVal IDDaa As Guid, ByVal NDaa As String, ByVal Resp As IE110_DAA_Cancel_Inter.IE110Tipo1, ByVal Err As IE110_DAA_Cancel_Inter.IE104Tipo, ByVal RutaFicheroEnvio As String, Optional ByVal GuardarFichero As Boolean = True)
            Me.IDDaa = IDDaa
            Me.NDaa = NDaa
            Me.Resp = Resp
            Me.Err = Err
            Me.RutaFicheroEnvio = RutaFicheroEnvio
            Me.GuardarFichero = GuardarFichero
        End Sub
    End Class
    ''' <summary>
    ''' Handles one reply. If GuardarFichero is set, it first saves the file and records its
    ''' receipt. It then branches on Err: a rejection writes one control row per functional error
    ''' and adds an entry to the process log, while an acceptance is validated and then written to
    ''' the DAA header together with a success control row.
    ''' </summary>
    <Task()> Public Shared Sub TratarFicheroAEAT_IE110(ByVal data As DataTratarFicheroAEAT_IE110, ByVal services As ServiceProvider)
        ' Nothing is done unless at least one of Resp or Err is present. This guarantees that
        ' dResGrabarFichero is assigned in the saving branch below.
        If data Is Nothing OrElse (data.Resp Is Nothing AndAlso data.Err Is Nothing) Then Exit Sub
        Dim strIdentificadorMensaje As String
        If Length(data.MessageIdentifierExpertis) > 0 Then
            strIdentificadorMensaje = data.MessageIdentifierExpertis
        Else
            ' Fallback identifier built from the current time. It is used only in the receipt row
            ' written when the file is saved.
            strIdentificadorMensaje = Format(Now, ETIQ_General.FORMATO_FECHA_ID)
        End If

        Dim bdgDaaControl As New BdgDAAControlEMCS
        Dim strRutaFichero As String
        If data.GuardarFichero Then
            Dim dResGrabarFichero As EMCSGeneral.DataGrabarFicheroResult
            ' A rejection is saved with AEATError set so that GrabarFichero can tell it apart from
            ' an acceptance of the same file type.
            If Not data.Err Is Nothing Then
                'Error
                Dim dGrabarFichero As New EMCSGeneral.DataGrabarFichero(data.Err, enumEMCSGrabarAduanetTipoFichero.CancelDAAInterno, True, data.RutaFicheroEnvio, False)
                dGrabarFichero.NDAA = data.NDaa
                dGrabarFichero.AEATError = True
                dResGrabarFichero = ProcessServer.ExecuteTask(Of EMCSGeneral.DataGrabarFichero, EMCSGeneral.DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, dGrabarFichero, services)
            ElseIf Not data.Resp Is Nothing Then
                'Respuesta
                Dim dGrabarFichero As New EMCSGeneral.DataGrabarFichero(data.Resp, enumEMCSGrabarAduanetTipoFichero.CancelDAAInterno, True, data.RutaFicheroEnvio, False)
                dGrabarFichero.NDAA = data.NDaa
                dResGrabarFichero = ProcessServer.ExecuteTask(Of EMCSGeneral.DataGrabarFichero, EMCSGeneral.DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, dGrabarFichero, services)
            End If
            'Control Mensajes
            Dim dDaaControl As New DataDaaControlEMCS
            ' Receipt row with code 0. Both Fichero and FicheroProcesado point to the processed
            ' path returned by GrabarFichero.
            dDaaControl.IDDaaControl = Guid.NewGuid
            dDaaControl.IDDaa = data.IDDaa
            dDaaControl.Fichero = dResGrabarFichero.RutaFicheroProcesado
            dDaaControl.FicheroProcesado = dResGrabarFichero.RutaFicheroProcesado
            dDaaControl.MessageIdentifierExpertis = strIdentificadorMensaje
            dDaaControl.CodigoError = 0
            dDaaControl.DescError = ParseFormatString("Recibida Respuesta Envío de Cancelación de DAA Interno")
            Dim dt As DataTable = EMCSUtilidades.ObjectToDataTable(dDaaControl, True)
            bdgDaaControl.Update(dt)
            ' Every later control row and the header column UltimoFicheroEnviadoCancelacion refer
            ' to the processed file path, not the original send path.
            strRutaFichero = dResGrabarFichero.RutaFicheroProcesado
        Else
            ' Without saving, the rows refer to the path the caller passed in.
            strRutaFichero = data.RutaFicheroEnvio
        End If

        'Log Errores
        If Not data.Err Is Nothing Then
            'Excepciones
            Dim IE104 As IE110_DAA_Cancel_Inter.IE104Tipo = data.Err
            ' One DataDaaControlEMCS object is reused for every functional error. Each iteration
            ' converts it to a one-row table and imports that row, so the stored rows are
            ' snapshots taken before the next overwrite, each with its own new IDDaaControl.
            Dim dDaaControl As New DataDaaControlEMCS
            Dim dtAux As DataTable
            Dim dtIE104ControlTemp As DataTable
            If Not IE104.Cuerpo.MensajeRechazo.ErrorFuncional Is Nothing AndAlso IE104.Cuerpo.MensajeRechazo.ErrorFuncional.Count > 0 Then
                For Each Err As IE110_DAA_Cancel_Inter.ErrorFuncionalTipo In IE104.Cuerpo.MensajeRechazo.ErrorFuncional
                    dDaaControl.IDDaaControl = Guid.NewGuid
                    dDaaControl.IDDaa = data.IDDaa
                    dDaaControl.Fichero = strRutaFichero
                    dDaaControl.FicheroProcesado = strRutaFichero
                    dDaaControl.MessageIdentifierExpertis = IE104.Cabecera.IdentificadorRelacionado
                    dDaaControl.MessageIdentifierAEAT = IE104.Cabecera.IdentificadorMensaje
                    dDaaControl.CodigoError = Err.CodigoError
                    dDaaControl.DescError = Err.MotivoError
                    dDaaControl.LocalizacionError = Err.PosicionError
                    dDaaControl.ValorOriginal = Err.ValorOriginal
                    dtIE104ControlTemp = EMCSUtilidades.ObjectToDataTable(dDaaControl, True)
                    ' dtAux takes its schema from the first converted row, so all imported rows
                    ' share that shape.
                    If dtAux Is Nothing Then dtAux = dtIE104ControlTemp.Clone
                    dtAux.ImportRow(dtIE104ControlTemp.Rows(0))
                Next
            Else
                ' When there are no functional errors, a single generic row with code -1 is
                ' written so that the rejection is still recorded.
                dDaaControl.IDDaaControl = Guid.NewGuid
                dDaaControl.IDDaa = data.IDDaa
                dDaaControl.Fichero = strRutaFichero
                dDaaControl.FicheroProcesado = strRutaFichero
                dDaaControl.MessageIdentifierExpertis = IE104.Cabecera.IdentificadorRelacionado
                dDaaControl.MessageIdentifierAEAT = IE104.Cabecera.IdentificadorMensaje
                dDaaControl.CodigoError = -1
                dDaaControl.DescError = ParseFormatString("AEAT ha devuelto un Fichero de Error al Envío de Cancelación de DAA Interno")
                dtIE104ControlTemp = EMCSUtilidades.ObjectToDataTable(dDaaControl, True)
                If dtAux Is Nothing Then dtAux = dtIE104ControlTemp.Clone
                dtAux.ImportRow(dtIE104ControlTemp.Rows(0))
            End If
            ' All rejection rows are saved in one Update call.
            bdgDaaControl.Update(dtAux)
            'Log
            Dim LogProcess As LogProcess = services.GetService(Of LogProcess)()
            Dim objClassErrors As New ClassErrors
            objClassErrors.MessageError = ParseFormatString("Se han producido errores en el Envío de la Cancelación del DAA Interno")
            ' Growing the array to upper bound Count gives it Count+1 elements, and the new error
            ' goes into the last slot. For example, an array of 2 errors becomes 3, with index 2
            ' filled.
            ReDim Preserve LogProcess.Errors(LogProcess.Errors.Count)
            LogProcess.Errors(LogProcess.Errors.Count - 1) = objClassErrors
        Else
            'Respuesta Recibida
            Dim IE110 As IE110_DAA_Cancel_Inter.IE110Tipo1 = data.Resp
            Dim daa As New BdgDAACabecera
            ' If no DAA header matches IDDaa, the acceptance is ignored and nothing is written.
            Dim dtDaa As DataTable = daa.Filter(New FilterItem("IDDaa", data.IDDaa))
            If dtDaa.Rows.Count > 0 Then
                Dim data2 As New DataValidacionesExpertisCancelDAAInterno(IE110, dtDaa, IE110.Cabecera.IdentificadorRelacionado, IE110.Cabecera.IdentificadorMensaje, strRutaFichero)
                ' Header changes are applied only when the validations produced no control rows.
                If ProcessServer.ExecuteTask(Of DataValidacionesExpertisCancelDAAInterno, Boolean)(AddressOf EMCSIE110VX_Cancel_DAA_Inter.ValidacionesExpertisCancelDAAInterno, data2, services) Then
                    'Rellena los datos de la cancelacion del fichero recibido.
                    AdminData.BeginTx()
                    dtDaa.Rows(0)("UltimoMessageIdentifierCancelacion") = IE110.Cabecera.IdentificadorMensaje
                    dtDaa.Rows(0)("UltimoFicheroEnviadoCancelacion") = System.IO.Path.GetFileName(strRutaFichero)
                    Dim strFechaConv As String
                    Dim Atributos As IE110_DAA_Cancel_Inter.AtributosTipo1 = IE110.Cuerpo.CancelacionEad.Atributos
                    ' Builds the validation timestamp from optional parts. With both a date and a
                    ' time it gives the formatted date, a space, then the formatted time. With
                    ' only a time it gives the time alone. With neither, the column is left
                    ' untouched.
                    If Atributos.FechaValidacionSpecified Then strFechaConv = Format(Atributos.FechaValidacion, ETIQ_General.FORMATO_FECHA)
                    If Atributos.HoraValidacionSpecified Then
                        If Length(strFechaConv) > 0 Then strFechaConv &= Space(1)
                        strFechaConv &= Format(Atributos.HoraValidacion, ETIQ_General.FORMATO_HORA)
                    End If
                    If Length(strFechaConv) > 0 Then dtDaa.Rows(0)("DateAndTimeOfValidationOfCancellation") = strFechaConv
                    ' Csv from the reply is stored as the cancellation's electronic certificate.
                    dtDaa.Rows(0)("CertificadoElectronicoCancelacion") = Atributos.Csv
                    daa.Update(dtDaa)
                    'Control Mensajes
                    Dim dDaaControl As New DataDaaControlEMCS
                    dDaaControl.IDDaaControl = Guid.NewGuid
                    dDaaControl.IDDaa = data.IDDaa
                    dDaaControl.Fichero = strRutaFichero
                    dDaaControl.FicheroProcesado = strRutaFichero
                    dDaaControl.MessageIdentifierExpertis = IE110.Cabecera.IdentificadorRelacionado
                    dDaaControl.MessageIdentifierAEAT = IE110.Cabecera.IdentificadorMensaje
                    dDaaControl.CodigoError = 0
                    dDaaControl.DescError = ParseFormatString("Fichero de Respuesta Correcto. ID: ({0}) ", IE110.Cabecera.IdentificadorRelacionado)
                    Dim dtDaaControl As DataTable = EMCSUtilidades.ObjectToDataTable(dDaaControl, True)
                    bdgDaaControl.Update(dtDaaControl)
                    'Tramitado
                    AdminData.CommitTx(True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs ValidarARC on the ARC in the reply body, then ValidarIdentificadorMensajeCancelacion on
    ''' the related message identifier, both through the same data2 object. The Boolean returns are
    ''' ignored; success means neither validation left any rows in dtCtrl.
    ''' </summary>
    <Task()> Public Shared Function ValidacionesExpertisCancelDAAInterno(ByVal data As DataValidacionesExpertisCancelDAAInterno, ByVal services As ServiceProvider) As Boolean
        'Comprueba Valores de los Campos de Control de Error
        Dim data2 As New EMCSGeneral.DataValidacionesExpertisCampoTexto(data.TipoEnvioAA, data.dtDAA, data.MessageIdentifierExpertis, data.MessageIdentifierAEAT, data.NombreFichero, data.AcepAEAT.Cuerpo.CancelacionEad.Documento.Arc)
        ProcessServer.ExecuteTask(Of EMCSGeneral.DataValidacionesExpertisCampoTexto, Boolean)(AddressOf EMCSGeneral.ValidarARC, data2, services)
        ' data2 is reused, so control rows from the ARC check stay in dtCtrl while the second
        ' check runs on the new text value.
        data2.ValorCampoTexto = data.AcepAEAT.Cabecera.IdentificadorRelacionado
        ProcessServer.ExecuteTask(Of EMCSGeneral.DataValidacionesExpertisCampoTexto, Boolean)(AddressOf EMCSGeneral.ValidarIdentificadorMensajeCancelacion, data2, services)
        Return data2.dtCtrl Is Nothing OrElse data2.dtCtrl.Rows.Count = 0
    End Function
    ''' <summary>
    ''' Adds the parsed IE110 acceptance to the base validation data. The send type is fixed to
    ''' EMCSInterno.
    ''' </summary>
    <Serializable()> Public Class DataValidacionesExpertisCancelDAAInterno : Inherits EMCSGeneral.DataValidacionesExpertis
        Public AcepAEAT As IE110_DAA_Cancel_Inter.IE110Tipo1
        Public Sub New(ByVal AcepAEAT As IE110_DAA_Cancel_Inter.IE110Tipo1, ByVal dtDAA As DataTable, ByVal MessageIdentifierExpertis As String, ByVal MessageIdentifierAEAT As String, ByVal NombreFichero As String)
            MyBase.New(BdgDAACabecera.enumTipoEnvioDAA.EMCSInterno, dtDAA, MessageIdentifierExpertis, MessageIdentifierAEAT, NombreFichero)
            Me.AcepAEAT = AcepAEAT
        End Sub
    End Class

    <Serializable()> _
    Public Class DataProcesoEnvioCancelacionDAA
        Public dtDAA As DataTable
        Public Sub New(ByVal dtDAA As DataTable)
            Me.dtDAA = dtDAA
        End Sub
    End Class

    ''' <summary>
    ''' Returns Nothing when ValidarDatosCancelacionDAAInterno rejects the data, because Exit
    ''' Function leaves the result unset. Otherwise the root must be built first because it creates
    ''' the object. The header comes next, since Id is copied from its IdentificadorMensaje, and
    ''' then the body.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeCancelacionDAAInterno(ByVal IDDAA As System.Guid, ByVal services As ServiceProvider) As IE110_DAA_Cancel_Inter.IE110Tipo
        Dim dtDAA As DataTable = New BE.DataEngine().Filter(CANCEL_DAA_INTERNO_VIEWS.DatosCancelacion, New FilterItem("IDDAA", IDDAA))

        'Valida que el DAA pueda ser enviado (es valido y se ha guardado anteriormente)
        If Not ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf EMCSGeneral.ValidarDatosCancelacionDAAInterno, dtDAA, services) Then Exit Function

        'Prepara los elementos del mensaje.
        Dim dtData As New EMCSIE110VX_Cancel_DAA_Inter.DataProcesoEnvioCancelacionDAA(dtDAA)
        ' The message fields set after this line are all assigned on the root object returned
        ' here.
        PrepararMensajeCancelacionDAAInterno = ProcessServer.ExecuteTask(Of EMCSIE110VX_Cancel_DAA_Inter.DataProcesoEnvioCancelacionDAA, IE110_DAA_Cancel_Inter.IE110Tipo)(AddressOf EnvioCancelacionDAANodoRaiz, dtData, services)
        PrepararMensajeCancelacionDAAInterno.Cabecera = ProcessServer.ExecuteTask(Of EMCSIE110VX_Cancel_DAA_Inter.DataProcesoEnvioCancelacionDAA, IE110_DAA_Cancel_Inter.CabeceraTipo)(AddressOf EMCSIE110VX_Cancel_DAA_Inter.EnvioCancelacionDAACab, dtData, services)
        PrepararMensajeCancelacionDAAInterno.Id = PrepararMensajeCancelacionDAAInterno.Cabecera.IdentificadorMensaje
        PrepararMensajeCancelacionDAAInterno.Cuerpo = ProcessServer.ExecuteTask(Of EMCSIE110VX_Cancel_DAA_Inter.DataProcesoEnvioCancelacionDAA, IE110_DAA_Cancel_Inter.CuerpoTipo)(AddressOf EMCSIE110VX_Cancel_DAA_Inter.EnvioCancelacionDAACuerpo, dtData, services)

    End Function

    <Task()> Public Shared Function EnvioCancelacionDAANodoRaiz(ByVal data As EMCSIE110VX_Cancel_DAA_Inter.DataProcesoEnvioCancelacionDAA, ByVal services As ServiceProvider) As IE110_DAA_Cancel_Inter.IE110Tipo
        Dim NodoRaiz As New IE110_DAA_Cancel_Inter.IE110Tipo()
        NodoRaiz.NifDeclarante = data.dtDAA.Rows(0)("EmisorMensaje")
        NodoRaiz.NombreDeclarante = data.dtDAA.Rows(0)("NombreEmisor")
        ' Test is set only when the row's TestEMCS flag is true; otherwise it keeps its default.
        If CBool(data.dtDAA.Rows(0)("TestEMCS")) Then NodoRaiz.Test = EMCSSettings.IndicadorModoTest
        Return NodoRaiz
    End Function

    <Task()> Public Shared Function EnvioCancelacionDAACab(ByVal data As EMCSIE110VX_Cancel_DAA_Inter.DataProcesoEnvioCancelacionDAA, ByVal services As ServiceProvider) As IE110_DAA_Cancel_Inter.CabeceraTipo
        Dim Cab As New IE110_DAA_Cancel_Inter.CabeceraTipo
        Cab.EmisorMensaje = data.dtDAA.Rows(0)("EmisorMensaje")
        Cab.NombreEmisor = data.dtDAA.Rows(0)("NombreEmisor")
        ' The receiver comes from settings, not from the view, so every cancellation goes to the
        ' same configured receiver.
        Cab.ReceptorMensaje = EMCSSettings.ReceptorMensajeNDEA
        Cab.FechaPreparacion = CDate(data.dtDAA.Rows(0)("FechaPreparacion"))
        ' HoraPreparacion is optional and is assigned only when the column is non-empty.
        If Length(data.dtDAA.Rows(0)("HoraPreparacion")) > 0 Then Cab.HoraPreparacion = data.dtDAA.Rows(0)("HoraPreparacion")
        Cab.IdentificadorMensaje = data.dtDAA.Rows(0)("IdentificadorMensaje")
        Return Cab
    End Function
    <Task()> Public Shared Function EnvioCancelacionDAACuerpo(ByVal data As EMCSIE110VX_Cancel_DAA_Inter.DataProcesoEnvioCancelacionDAA, ByVal services As ServiceProvider) As IE110_DAA_Cancel_Inter.CuerpoTipo
        Dim Cuerpo As New IE110_DAA_Cancel_Inter.CuerpoTipo
        Dim CanEad As New IE110_DAA_Cancel_Inter.CancelacionEadTipo
        CanEad.Atributos = ProcessServer.ExecuteTask(Of EMCSIE110VX_Cancel_DAA_Inter.DataProcesoEnvioCancelacionDAA, IE110_DAA_Cancel_Inter.AtributosTipo)(AddressOf EMCSIE110VX_Cancel_DAA_Inter.GetEnvioCancelacionDAAValidacion, data, services)
        CanEad.Documento = ProcessServer.ExecuteTask(Of EMCSIE110VX_Cancel_DAA_Inter.DataProcesoEnvioCancelacionDAA, IE110_DAA_Cancel_Inter.DocumentoTipo)(AddressOf EMCSIE110VX_Cancel_DAA_Inter.GetEnvioCancelacionDAADocumento, data, services)
        CanEad.Cancelacion = ProcessServer.ExecuteTask(Of EMCSIE110VX_Cancel_DAA_Inter.DataProcesoEnvioCancelacionDAA, IE110_DAA_Cancel_Inter.CancelacionTipo)(AddressOf EMCSIE110VX_Cancel_DAA_Inter.GetEnvioCancelacionDAACancelacion, data, services)
        Cuerpo.CancelacionEad = CanEad
        Return Cuerpo
    End Function
    ''' <summary>
    ''' Returns an attributes object with no fields set; nothing from the view is copied into it.
    ''' </summary>
    <Task()> Public Shared Function GetEnvioCancelacionDAAValidacion(ByVal data As EMCSIE110VX_Cancel_DAA_Inter.DataProcesoEnvioCancelacionDAA, ByVal services As ServiceProvider) As IE110_DAA_Cancel_Inter.AtributosTipo
        Dim Atributos As New IE110_DAA_Cancel_Inter.AtributosTipo
        Return Atributos
    End Function
    <Task()> Public Shared Function GetEnvioCancelacionDAADocumento(ByVal data As EMCSIE110VX_Cancel_DAA_Inter.DataProcesoEnvioCancelacionDAA, ByVal services As ServiceProvider) As IE110_DAA_Cancel_Inter.DocumentoTipo
        Dim Documento As New IE110_DAA_Cancel_Inter.DocumentoTipo
        ' The ARC identifies the document being cancelled. It is the same value that ValidarARC
        ' checks against the reply.
        Documento.Arc = data.dtDAA.Rows(0)("ARC")
        Return Documento
    End Function
    <Task()> Public Shared Function GetEnvioCancelacionDAACancelacion(ByVal data As EMCSIE110VX_Cancel_DAA_Inter.DataProcesoEnvioCancelacionDAA, ByVal services As ServiceProvider) As IE110_DAA_Cancel_Inter.CancelacionTipo
        Dim Cancelacion As New IE110_DAA_Cancel_Inter.CancelacionTipo
        Cancelacion.CodigoRazonCancelacion = data.dtDAA.Rows(0)("CodigoRazonCancelacion")
        ' InformacionComplementaria is optional and is assigned only when the column is non-empty,
        ' while the reason code is always copied.
        If Length(data.dtDAA.Rows(0)("InformacionComplementaria")) > 0 Then Cancelacion.InformacionComplementaria = data.dtDAA.Rows(0)("InformacionComplementaria")
        Return Cancelacion
    End Function

End Class
