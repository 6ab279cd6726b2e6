' Builds the intra-community DAA submission message (CD815AType) from database views, and
' processes the authority's reply, which is either an acceptance (CD801AType) or an error
' (CD704AType). PrepararMensajeDAAIntracomunitario validates the header row and then fills the
' root, the header and the body in that order. The body asks one builder per section, and each
' builder reads row 0 of the shared header DataTable and returns Nothing when its section has
' nothing to send. TratarFicheroAEAT_IE815 can save the reply file first, and then writes control
' rows through BdgDAAControlEMCS. On an acceptance it runs ValidacionesExpertisDAAIntracomunitario
' and, inside a transaction, copies the reference code and validation data into the DAA header.
' Option Compare Text makes every string Select Case below case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.EMCS.AR
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra

Public Class EMCSIE815VX_DAA_Intra

#Region "Definicion Servicio"
    ''' <summary>
    ''' Returns the endpoint for the IE815 service. The production setting is read first and is
    ''' replaced only when ModoPruebas is set, so test mode never falls back to the production
    ''' address. An empty result in either mode is reported through
    ''' ApplicationService.GenerateError.
    ''' </summary>
    <Task()> Public Shared Function GetUrlService(ByVal data As Object, ByVal services As ServiceProvider) As String
        ' Concatenating String.Empty turns a Nothing setting into an empty string, so the length
        ' checks below compare a real string.
        Dim gs_Garvelin_Emcs As String = EMCSSettings.Ie815VX() & String.Empty
        If EMCSSettings.ModoPruebas Then
            gs_Garvelin_Emcs = EMCSSettings.Ie815VXPruebas() & String.Empty
            If Length(gs_Garvelin_Emcs) = 0 Then
                ApplicationService.GenerateError("El archivo de configuración de los servicios EMCS no está configurado correctamente. Modo Pruebas.")
            End If
        End If
        ' This check runs in both modes, so it also covers a production setting left empty when
        ' test mode is off.
        If Length(gs_Garvelin_Emcs) = 0 Then
            ApplicationService.GenerateError("El archivo de configuración de los servicios EMCS no está configurado correctamente.")
        End If

        Return gs_Garvelin_Emcs
    End Function
#End Region

#Region "Tratar Fichero Aceptación/Rechazo AEAT"
    ''' <summary>Estructura con los datos necesarios para el tratamiento del Fichero Respuesta IE815 de la AEAT</summary>
    <Serializable()> _
    Public Class DataTratarFicheroAEAT_IE815
        'Cabecera
        Public IDDaa As System.Guid
        ''' <summary>
        ''' Number of the DAA, passed to the file saver as NDAA so the saved reply can be tied to
        ''' the document.
        ''' </summary>
        Public NDaa As String
        ''' <summary>
        ''' Acceptance message. It is used only when Err is Nothing, because every branch below
        ''' tests Err first.
        ''' </summary>
        Public Resp As IE815_DAA_Intra.CD801AType
        ''' <summary>
        ''' Error message from the authority. When it is set it takes precedence over Resp, both
        ''' when saving the file and when writing control rows.
        ''' </summary>
        Public Err As IE815_DAA_Intra.CD704AType
        ''' <summary>
        ''' Path of the reply file. It is used as-is for control rows only when GuardarFichero is
        ''' False; otherwise the saved path replaces it.
        ''' </summary>
        Public RutaFicheroEnvio As String
        ''' <summary>
        ''' When True, the reply is written to disk through EMCSGeneral.GrabarFichero and a receipt
        ''' control row is recorded before the reply itself is processed.
        ''' </summary>
        Public GuardarFichero As Boolean
        ''' <summary>
        ''' Not set by the constructor. When left empty, TratarFicheroAEAT_IE815 builds an
        ''' identifier from the current time for the receipt row.
        ''' </summary>
        Public MessageIdentifierExpertis As String

        ''' <summary>
        ''' GuardarFichero defaults to True, so callers that omit it always get the reply saved and
        ''' a receipt row written. MessageIdentifierExpertis must be assigned after construction if
        ''' a specific value is wanted.
        ''' </summary>
        Public Sub New(ByVal IDDaa As System.Guid, ByVal NDaa As String, ByVal Resp As IE815_DAA_Intra.CD801AType, ByVal Err As IE815_DAA_Intra.CD704AType, ByVal RutaFicheroEnvio As String, Optional ByVal GuardarFichero As Boolean = True)
            Me.IDDaa = IDDaa
            Me.NDaa = NDaa
            Me.Resp = Resp
            Me.Err = Err
            Me.RutaFicheroEnvio = RutaFicheroEnvio
            Me.GuardarFichero = GuardarFichero
        End Sub
    End Class
    ''' <summary>Tratamiento del Fichero de Aceptación/Rechazo de la AEAT (IE
    ''' 815)</summary>
    ''' <param name="data">Estructura con los datos necesarios para el tratamiento</param>        
    <Task()> Public Shared Sub TratarFicheroAEAT_IE815(ByVal data As DataTratarFicheroAEAT_IE815, ByVal services As ServiceProvider)
        ' A missing data object, or one with neither reply type, is ignored silently, so no file,
        ' control row or log entry is produced.
        If data Is Nothing OrElse (data.Resp Is Nothing AndAlso data.Err Is Nothing) Then Return

        ' This identifier is used only on the receipt row written when the file is saved. The
        ' error and acceptance rows further down take the header's CorrelationIdentifier instead.
        Dim MessageIdentifierExpertis As String
        If Length(data.MessageIdentifierExpertis) > 0 Then
            MessageIdentifierExpertis = data.MessageIdentifierExpertis
        Else
            MessageIdentifierExpertis = Format(Now, ETIQ_General.FORMATO_FECHA_ID)
        End If
        ' A single control business object serves every branch, so all control rows of one call go
        ' through the same instance.
        Dim bdgControl As New BdgDAAControlEMCS

        Dim RutaFicheroEnvio As String
        If data.GuardarFichero Then
            Dim result As EMCSGeneral.DataGrabarFicheroResult
            ' Err is tested before Resp, so if a caller fills both, only the error file is saved
            ' and it is flagged with AEATError.
            If Not data.Err Is Nothing Then
                'Grabamos Fichero de error de la AEAT
                Dim dataGrabar As New EMCSGeneral.DataGrabarFichero(data.Err, enumEMCSGrabarAduanetTipoFichero.DAAIntra, True, data.RutaFicheroEnvio, False)
                dataGrabar.NDAA = data.NDaa
                dataGrabar.AEATError = True
                result = ProcessServer.ExecuteTask(Of EMCSGeneral.DataGrabarFichero, EMCSGeneral.DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, dataGrabar, services)
            ElseIf Not data.Resp Is Nothing Then
                'Grabamos el Fichero de Aceptacion de la AEAT
                Dim dataGrabar As New EMCSGeneral.DataGrabarFichero(data.Resp, enumEMCSGrabarAduanetTipoFichero.DAAIntra, True, data.RutaFicheroEnvio, False)
                dataGrabar.NDAA = data.NDaa
                result = ProcessServer.ExecuteTask(Of EMCSGeneral.DataGrabarFichero, EMCSGeneral.DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, dataGrabar, services)
            End If
            ' The check at entry guarantees that one of the two branches above ran, so result is
            ' assigned here. This row records receipt with CodigoError 0, before it is known
            ' whether the reply is an acceptance or a rejection.
            Dim dr As New DataDaaControlEMCS
            dr.IDDaaControl = Guid.NewGuid
            dr.IDDaa = data.IDDaa
            dr.Fichero = result.RutaFicheroProcesado
            dr.FicheroProcesado = result.RutaFicheroProcesado
            dr.MessageIdentifierExpertis = MessageIdentifierExpertis
            dr.CodigoError = 0
            dr.DescError = ParseFormatString("Recibida Respuesta Envío de DAA Intracomunitario")
            ' The control object is turned into a one-row DataTable, which is the form the Update
            ' of the business object takes.
            Dim dt As DataTable = EMCSUtilidades.ObjectToDataTable(dr, True)
            bdgControl.Update(dt)
            ' From here on every control row points at the saved file, not the path the caller
            ' passed in.
            RutaFicheroEnvio = result.RutaFicheroProcesado
        Else
            RutaFicheroEnvio = data.RutaFicheroEnvio
        End If

        ' Starts as Nothing and takes its schema from the first converted control row, so it
        ' exists only once at least one row has been produced.
        Dim dtError As DataTable
        If Not data.Err Is Nothing Then
            Dim AcepAEAT_Error As IE815_DAA_Intra.CD704AType = data.Err
            ' A single control object is reused across loop iterations. Each pass overwrites the
            ' fields it sets before conversion, and ImportRow copies the resulting row into
            ' dtError.
            Dim drCtrlEMCS As New DataDaaControlEMCS
            ' A non-empty FunctionalError list gives one control row per functional error. An
            ' absent or empty list is treated as a file-level rejection and gives one row with
            ' code -1.
            If Not AcepAEAT_Error.Body.GenericRefusalMessage.FunctionalError Is Nothing AndAlso AcepAEAT_Error.Body.GenericRefusalMessage.FunctionalError.Count > 0 Then
                'Hay errores en el Doc Administrativo. Facturas, Dua.
                For Each ErrFuncional As IE815_DAA_Intra.FunctionalErrorType In AcepAEAT_Error.Body.GenericRefusalMessage.FunctionalError
                    drCtrlEMCS.IDDaaControl = Guid.NewGuid
                    drCtrlEMCS.IDDaa = data.IDDaa
                    drCtrlEMCS.Fichero = RutaFicheroEnvio
                    drCtrlEMCS.FicheroProcesado = RutaFicheroEnvio
                    ' CorrelationIdentifier carries back the identifier this side sent, while
                    ' MessageIdentifier is the authority's own identifier for the reply.
                    drCtrlEMCS.MessageIdentifierExpertis = AcepAEAT_Error.Header.CorrelationIdentifier
                    drCtrlEMCS.MessageIdentifierAEAT = AcepAEAT_Error.Header.MessageIdentifier
                    ' The error code is taken from the enum member name by dropping its leading
                    ' "Item": for example, "Item12" has length 6, 6 minus 4 leaves 2, and Right
                    ' returns "12".
                    drCtrlEMCS.CodigoError = Right(ErrFuncional.ErrorType.ToString, Length(ErrFuncional.ErrorType.ToString) - Length("Item"))
                    drCtrlEMCS.DescError = ErrFuncional.ErrorReason
                    drCtrlEMCS.LocalizacionError = ErrFuncional.ErrorLocation
                    drCtrlEMCS.ValorOriginal = ErrFuncional.OriginalAttributeValue
                    Dim dtCtrl As DataTable = EMCSUtilidades.ObjectToDataTable(drCtrlEMCS, True)
                    ' Clone copies only the column schema, so dtError starts empty and ImportRow
                    ' adds each converted row.
                    If dtError Is Nothing Then dtError = dtCtrl.Clone()
                    dtError.ImportRow(dtCtrl.Rows(0))
                Next
            Else
                'Hay errores en el Fichero
                drCtrlEMCS.IDDaaControl = Guid.NewGuid
                drCtrlEMCS.IDDaa = data.IDDaa
                drCtrlEMCS.Fichero = RutaFicheroEnvio
                drCtrlEMCS.FicheroProcesado = RutaFicheroEnvio
                drCtrlEMCS.MessageIdentifierExpertis = AcepAEAT_Error.Header.CorrelationIdentifier
                drCtrlEMCS.MessageIdentifierAEAT = AcepAEAT_Error.Header.MessageIdentifier
                '-1 Si la Autoridad Competente ha devuelto un Fichero de Error
                drCtrlEMCS.CodigoError = -1
                drCtrlEMCS.DescError = ParseFormatString("AEAT ha devuelto un Fichero de Error al Envío de DAA Intracomunitario")

                Dim dtCtrl As DataTable = EMCSUtilidades.ObjectToDataTable(drCtrlEMCS, True)
                If dtError Is Nothing Then dtError = dtCtrl.Clone()
                dtError.ImportRow(dtCtrl.Rows(0))

            End If
            ' All error rows of this reply are saved in a single Update call once they have been
            ' built.
            bdgControl.Update(dtError)

            ' The failure is also reported in the process log so that the caller sees the send
            ' failed, in addition to the control rows.
            Dim log As LogProcess = services.GetService(Of LogProcess)()
            Dim Err As New General.ClassErrors

            Err.MessageError = ParseFormatString("Se han producido errores en el Envío del DAA Intracomunitario")
            ' Grows the Errors array by one and stores the new entry in the last slot: with 2
            ' existing errors, ReDim Preserve makes indices 0 to 2 and the entry goes to index 2.
            ReDim Preserve log.Errors(log.Errors.Count) : log.Errors(log.Errors.Count - 1) = Err

        Else

            ' Acceptance path. It is reached only when Err is Nothing, which by the entry check
            ' means Resp is set.
            Dim AcepAEAT As IE815_DAA_Intra.CD801AType = data.Resp
            'Cargamos la cabecera
            Dim bdgCab As New BdgDAACabecera
            ' The header is loaded by IDDaa. When no row exists, the acceptance is dropped without
            ' a control row, apart from the receipt row written earlier when saving.
            Dim dtCab As DataTable = bdgCab.Filter(New FilterItem("IDDaa", data.IDDaa))
            If dtCab.Rows.Count > 0 Then

                ' The reply's correlation and message identifiers and the file path are handed to
                ' validation, so any control rows it produces reference this reply.
                Dim obj As New DataValidacionesExpertisDAAIntracomunitario(AcepAEAT, dtCab, AcepAEAT.Header.CorrelationIdentifier, AcepAEAT.Header.MessageIdentifier, RutaFicheroEnvio)
                ' The header is updated only when the LRN and message identifier checks produce no
                ' control rows. Otherwise those rows are stored instead and the header is left
                ' untouched.
                If ProcessServer.ExecuteTask(Of DataValidacionesExpertisDAAIntracomunitario, Boolean)(AddressOf ValidacionesExpertisDAAIntracomunitario, obj, services) Then
                    ' The header update and the success control row are written inside one
                    ' transaction, which is committed once both updates have been issued.
                    AdminData.BeginTx()

                    'Obtenemos el Codigo ARC y lo guardamos en la cabecera del DAA
                    Dim AADContainer As IE815_DAA_Intra.AADContainerType = AcepAEAT.Body.AADContainer
                    ' The reference code, certificate and validation time come from the eAAD
                    ' container of the acceptance.
                    Dim dateValidacion As Date = AADContainer.ExciseMovementEaad.DateAndTimeOfValidationOfEaad

                    ' A validation date still equal to Date.MinValue is treated as absent, so the
                    ' stored column keeps its previous value.
                    If Nz(dateValidacion, Date.MinValue) <> Date.MinValue Then dtCab.Rows(0)("DateAndTimeOfValidationOfEaad") = dateValidacion
                    ' The certificate is written unconditionally, whereas the reference code and
                    ' sequence number below are written only when they are non-empty, so empty
                    ' values never overwrite stored ones.
                    dtCab.Rows(0)("CertificadoElectronico") = AADContainer.ExciseMovementEaad.CertificadoElectronico
                    If Length(AADContainer.ExciseMovementEaad.AadReferenceCode) > 0 Then dtCab.Rows(0)("AadReferenceCode") = AADContainer.ExciseMovementEaad.AadReferenceCode
                    If Length(AADContainer.HeaderEaad.SequenceNumber) > 0 Then dtCab.Rows(0)("ArcSecuencia") = AADContainer.HeaderEaad.SequenceNumber
                    bdgCab.Update(dtCab)

                    Dim dr As New DataDaaControlEMCS
                    dr.IDDaaControl = Guid.NewGuid
                    dr.IDDaa = data.IDDaa
                    dr.Fichero = RutaFicheroEnvio
                    dr.FicheroProcesado = RutaFicheroEnvio
                    dr.MessageIdentifierExpertis = AcepAEAT.Header.CorrelationIdentifier
                    dr.MessageIdentifierAEAT = AcepAEAT.Header.MessageIdentifier
                    dr.CodigoError = 0
                    ' The success row uses code 0, like the receipt row, and its description
                    ' includes the correlation identifier of the reply.
                    dr.DescError = ParseFormatString("Fichero de Respuesta Correcto. ID: ({0}) ", AcepAEAT.Header.CorrelationIdentifier)

                    Dim dtCab_Ok As DataTable = EMCSUtilidades.ObjectToDataTable(dr, True)
                    bdgControl.Update(dtCab_Ok)

                    AdminData.CommitTx(True)
                Else
                    ' dtCtrl was copied onto obj by the validation task, so the rejection rows it
                    ' built are persisted here outside any transaction.
                    bdgControl.Update(obj.dtCtrl)
                End If
            End If

        End If


    End Sub

#End Region

#Region " ValidacionesExpertisDAAIntracomunitario"

    ''' <summary>
    ''' Validation input for the intra-community case: it carries the acceptance message in addition
    ''' to the base fields, and the send type is always EMCSIntracomunitario.
    ''' </summary>
    <Serializable()> _
        Public Class DataValidacionesExpertisDAAIntracomunitario
        Inherits EMCSGeneral.DataValidacionesExpertis

        Public AcepAEAT As IE815_DAA_Intra.CD801AType

        Public Sub New(ByVal AcepAEAT As IE815_DAA_Intra.CD801AType, ByVal dtDAA As DataTable, ByVal MessageIdentifierExpertis As String, ByVal MessageIdentifierAEAT As String, ByVal NombreFichero As String)
            MyBase.New(BdgDAACabecera.enumTipoEnvioDAA.EMCSIntracomunitario, dtDAA, MessageIdentifierExpertis, MessageIdentifierAEAT, NombreFichero)
            Me.AcepAEAT = AcepAEAT
        End Sub

    End Class
    ''' <summary>
    ''' Validaciones Expertis del Número de Referencia Local y del Identificador de Mensaje
    ''' </summary>
    ''' <param name="data">Datos</param>
    ''' <param name="services">Servicios</param>
    <Task()> Public Shared Function ValidacionesExpertisDAAIntracomunitario(ByVal data As DataValidacionesExpertisDAAIntracomunitario, ByVal services As ServiceProvider) As Boolean
        ' The local reference number of the accepted eAAD is checked first. The same input object
        ' is then reused with its text field switched to the correlation identifier for the
        ' message identifier check.
        Dim dataValidar As New EMCSGeneral.DataValidacionesExpertisCampoTexto(data.TipoEnvioAA, data.dtDAA, data.MessageIdentifierExpertis, data.MessageIdentifierAEAT, data.NombreFichero, data.AcepAEAT.Body.AADContainer.Eaad.LocalReferenceNumber)
        'Validaciones Expertis LRN
        ProcessServer.ExecuteTask(Of EMCSGeneral.DataValidacionesExpertisCampoTexto, Boolean)(AddressOf EMCSGeneral.ValidarNumeroReferencia, dataValidar, services)
        dataValidar.ValorCampoTexto = data.AcepAEAT.Header.CorrelationIdentifier

        ' The Boolean results of both checks are ignored; the outcome is read only from the
        ' control rows each check leaves in dtCtrl.
        ProcessServer.ExecuteTask(Of EMCSGeneral.DataValidacionesExpertisCampoTexto, Boolean)(AddressOf EMCSGeneral.ValidarIdentificadorMensaje, dataValidar, services)
        ' dtCtrl is copied back onto the caller's object so that TratarFicheroAEAT_IE815 can store
        ' the rows when validation fails.
        data.dtCtrl = dataValidar.dtCtrl

        ' Validation passes when no control table was produced or when it has no rows.
        Return (dataValidar.dtCtrl Is Nothing OrElse dataValidar.dtCtrl.Rows.Count = 0)
    End Function

#End Region

#Region " PreparacionDatosMensajeEMCS "

    ''' <summary>
    ''' Carries the header row of the DAA view to every builder. Each builder reads Rows(0), so the
    ''' table must hold at least one row.
    ''' </summary>
    <Serializable()> _
    Public Class DataProcesoEnvioDAA
        Public dtDAA As DataTable

        Public Sub New(ByVal dtDAA As DataTable)
            Me.dtDAA = dtDAA
        End Sub
    End Class

    ''' <summary>
    ''' Carries a line identifier together with the header table, so line-level builders can read
    ''' both the line's own data and the shared language column.
    ''' </summary>
    <Serializable()> _
    Public Class DataProcesoEnvioDaaLinea
        Public IDDAALinea As System.Guid
        Public dtDaa As DataTable

        Public Sub New(ByVal IDDAALinea As System.Guid, ByVal dtDaa As DataTable)
            Me.IDDAALinea = IDDAALinea
            Me.dtDaa = dtDaa
        End Sub
    End Class

    ''' <summary>
    ''' Preparación de datos para generar el mensaje CC815 (envio del DAA Intracomunitario)
    ''' </summary>
    ''' <param name="IDDAA">Identificador del DAA Intracomunitario</param>
    ''' <returns>CD815AType con la información del DAA Intracomunitario</returns>
    <Task()> Public Shared Function PrepararMensajeDAAIntracomunitario(ByVal IDDAA As System.Guid, ByVal services As ServiceProvider) As CD815AType

        ' The header view is filtered by IDDAA. When header validation fails, Nothing is returned
        ' and no part of the message is built.
        Dim dtDAA As DataTable = New DataEngine().Filter(DAA_INTRACOMUNITARIO_VIEWS.Cabecera, New FilterItem("IDDAA", IDDAA))
        If ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf EMCSGeneral.ValidarDatosDAAIntracomunitarioCabecera, dtDAA, services) Then

            Dim data As New DataProcesoEnvioDAA(dtDAA)
            ' The root node is built first, and the header and body are then assigned onto it, so
            ' the Test attribute set by EnvioDAANodoRaiz is kept.
            Dim DAA As CD815AType = ProcessServer.ExecuteTask(Of DataProcesoEnvioDAA, CD815AType)(AddressOf EnvioDAANodoRaiz, data, services)
            DAA.Header = ProcessServer.ExecuteTask(Of DataProcesoEnvioDAA, HeaderType)(AddressOf EnvioDAACab, data, services)
            DAA.Body = ProcessServer.ExecuteTask(Of DataProcesoEnvioDAA, IE815_DAA_Intra.BodyType)(AddressOf EnvioDAACuerpo, data, services)

            Return DAA
        Else
            Return Nothing
        End If


    End Function

    ''' <summary>
    ''' Preparación del nodo raiz del Envio del DAA al IE815 (CD815A)
    ''' </summary>
    ''' <param name="data">DataTable con la información del DAA</param>
    ''' <param name="services">Servidor de tareas</param>
    ''' <returns>Nodo raíz con los datos de cabecera del DAA</returns>
    <Task()> Public Shared Function EnvioDAANodoRaiz(ByVal data As DataProcesoEnvioDAA, ByVal services As ServiceProvider) As CD815AType

        Dim NodoRaiz As New CD815AType
        ' TestEMCS must hold a value, because converting a null column to Boolean throws. When the
        ' flag is False, Test is left at its default.
        If CType(data.dtDaa.Rows(0)("TestEMCS"), Boolean) Then
            NodoRaiz.Test = EMCSSettings.IndicadorModoTest
        End If

        Return NodoRaiz

    End Function

    ''' <summary>
    ''' Preparación de la cabecera del Envio D.A.A. al IE815 (HeaderType)
    ''' </summary>
    ''' <param name="data">DataTable con la información del DAA</param>
    ''' <param name="services">Servidor de tareas</param>
    ''' <returns>HeaderType con los datos de cabecera del DAA</returns>
    <Task()> Public Shared Function EnvioDAACab(ByVal data As DataProcesoEnvioDAA, ByVal services As ServiceProvider) As HeaderType

        Dim Header As New HeaderType

        ' MessageSender, NombreSender, DateOfPreparation and MessageIdentifier are converted
        ' without a null check, so these header columns must be filled. The recipient always comes
        ' from settings, not from the row.
        Header.MessageSender = CType(data.dtDAA.Rows(0)("MessageSender"), String)
        Header.NombreSender = CType(data.dtDAA.Rows(0)("NombreSender"), String)
        Header.MessageRecipient = EMCSSettings.ReceptorMensajeNDEA
        Header.DateOfPreparation = CType(data.dtDAA.Rows(0)("DateOfPreparation"), Date)
        ' The preparation time is optional and is copied only when the column has content.
        If Length(data.dtDAA.Rows(0)("TimeOfPreparation")) > 0 Then Header.TimeOfPreparation = CType(data.dtDAA.Rows(0)("TimeOfPreparation"), String)
        Header.MessageIdentifier = CType(data.dtDAA.Rows(0)("MessageIdentifier"), String)

        Return Header

    End Function

    ''' <summary>
    ''' Preparación del cuerpo del Envio del DAA al IE815 (BodyType)
    ''' </summary>
    ''' <param name="data">DataTable con la información del DAA</param>
    ''' <param name="services">Servidor de tareas</param>
    ''' <returns>BodyType con los datos del cuerpo del D.A.A.</returns>
    <Task()> Public Shared Function EnvioDAACuerpo(ByVal data As DataProcesoEnvioDAA, ByVal services As ServiceProvider) As IE815_DAA_Intra.BodyType

        ' Each section of the draft is produced by its own task from the same header data. None of
        ' them uses another's result, and a section whose builder returns Nothing is left unset on
        ' the draft.
        Dim Body As New IE815_DAA_Intra.BodyType

        Dim DAA As New IE815_DAA_Intra.SubmittedDraftOfEaadType

        DAA.Attributes = ProcessServer.ExecuteTask(Of DataProcesoEnvioDAA, AttributesType)(AddressOf GetEnvioDAAAtributos, data, services)
        DAA.ConsigneeTrader = ProcessServer.ExecuteTask(Of DataProcesoEnvioDAA, ConsigneeTraderType)(AddressOf GetEnvioDAADestinatario, data, services)
        DAA.ConsignorTrader = ProcessServer.ExecuteTask(Of DataProcesoEnvioDAA, ConsignorTraderType)(AddressOf GetEnvioDAAExpedidor, data, services)
        DAA.PlaceOfDispatchTrader = ProcessServer.ExecuteTask(Of DataProcesoEnvioDAA, PlaceOfDispatchTraderType)(AddressOf GetEnvioDAALugarDespacho, data, services)
        DAA.DispatchImportOffice = ProcessServer.ExecuteTask(Of DataProcesoEnvioDAA, DispatchImportOfficeType)(AddressOf GetEnvioDAAAduanaImportacion, data, services)
        DAA.DeliveryPlaceTrader = ProcessServer.ExecuteTask(Of DataProcesoEnvioDAA, DeliveryPlaceTraderType)(AddressOf GetEnvioDAALugarEntrega, data, services)
        DAA.DeliveryPlaceCustomsOffice = ProcessServer.ExecuteTask(Of DataProcesoEnvioDAA, DeliveryPlaceCustomsOfficeType)(AddressOf GetEnvioDAAAduanaExportacion, data, services)
        DAA.CompetentAuthorityDispatchOffice = ProcessServer.ExecuteTask(Of DataProcesoEnvioDAA, CompetentAuthorityDispatchOfficeType)(AddressOf GetEnvioDAAAduanaExpedidora, data, services)
        DAA.TransportArrangerTrader = ProcessServer.ExecuteTask(Of DataProcesoEnvioDAA, TransportArrangerTraderType)(AddressOf GetEnvioDAAOrganizadorTransporte, data, services)
        DAA.FirstTransporterTrader = ProcessServer.ExecuteTask(Of DataProcesoEnvioDAA, FirstTransporterTraderType)(AddressOf GetEnvioDAATransportista, data, services)
        DAA.TransportDetails = ProcessServer.ExecuteTask(Of DataProcesoEnvioDAA, TransportDetailsType())(AddressOf GetEnvioDAADetalleTransporte, data, services)
        DAA.DocumentCertificate = ProcessServer.ExecuteTask(Of DataProcesoEnvioDAA, DocumentCertificateType())(AddressOf GetEnvioDAADocumentosCertificados, data, services)
        DAA.EaadDraft = ProcessServer.ExecuteTask(Of DataProcesoEnvioDAA, EaadDraftType)(AddressOf GetEnvioDAADatosDAA, data, services)
        DAA.HeaderEaad = ProcessServer.ExecuteTask(Of DataProcesoEnvioDAA, HeaderEaadType)(AddressOf GetEnvioDAADatosComplementariosDAA, data, services)
        DAA.TransportMode = ProcessServer.ExecuteTask(Of DataProcesoEnvioDAA, TransportModeType)(AddressOf GetEnvioDAAModoTransporte, data, services)
        DAA.MovementGuarantee = ProcessServer.ExecuteTask(Of DataProcesoEnvioDAA, MovementGuaranteeType)(AddressOf GetEnvioDAAGarantia, data, services)
        DAA.BodyEaad = ProcessServer.ExecuteTask(Of DataProcesoEnvioDAA, BodyEaadType())(AddressOf GetEnvioDAAPartidas, data, services)

        Body.SubmittedDraftOfEaad = DAA

        Return Body

    End Function
    ''' <summary>
    ''' Preparación de los Atributos de la Cabecera del Envio del DAA al IE815 (AttributesType)
    ''' </summary>
    ''' <param name="data">DataTable con la información del DAA</param>
    ''' <param name="services">Servidor de tareas</param>
    ''' <returns>AttributesType con los datos de los atributos del D.A.A.</returns>
    <Task()> Public Shared Function GetEnvioDAAAtributos(ByVal data As DataProcesoEnvioDAA, ByVal services As ServiceProvider) As IE815_DAA_Intra.AttributesType

        ' Always True; it serves only as the Case value matching a True flag below.
        Dim tipo As Boolean = True
        Dim Atributos As New IE815_DAA_Intra.AttributesType

        ' Only "1" and "2" are mapped. Any other value leaves SubmissionMessageType at its
        ' default.
        Select Case data.dtDAA.Rows(0)("SubmissionMessageType")
            Case "1"
                Atributos.SubmissionMessageType = Global.Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra.SubmissionType.Item1
            Case "2"
                Atributos.SubmissionMessageType = Global.Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra.SubmissionType.Item2
        End Select
        ' The flag and its Specified companion are set only for a non-null column; when Specified
        ' stays False, XmlSerializer omits DeferredSubmissionFlag.
        If Not IsDBNull(data.dtDAA.Rows(0)("DeferredSubmissionFlag")) Then
            Select Case CType(data.dtDAA.Rows(0)("DeferredSubmissionFlag"), Boolean)
                Case False
                    Atributos.DeferredSubmissionFlag = Global.Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra.Flag.Item0
                Case tipo
                    Atributos.DeferredSubmissionFlag = Global.Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra.Flag.Item1
            End Select
            Atributos.DeferredSubmissionFlagSpecified = True
        End If

        Return Atributos

    End Function

    ''' <summary>
    ''' Preparación del Expedidor del Envio del DAA al IE815 (ConsignorTraderType)
    ''' </summary>
    ''' <param name="data">DataTable con la información del DAA</param>
    ''' <param name="services">Servidor de tareas</param>
    ''' <returns>ConsignorTraderType con los datos del Expedidor del D.A.A.</returns>
    <Task()> Public Shared Function GetEnvioDAAExpedidor(ByVal data As DataProcesoEnvioDAA, ByVal services As ServiceProvider) As IE815_DAA_Intra.ConsignorTraderType

        Dim Expedidor As New IE815_DAA_Intra.ConsignorTraderType

        ' Every consignor column is converted without a null check, so each must be filled. The
        ' section is always returned, unlike the optional sections.
        Expedidor.language = CType(data.dtDAA.Rows(0)("language"), String)
        Expedidor.TraderExciseNumber = CType(data.dtDAA.Rows(0)("ConsignorTraderExciseNumber"), String)
        Expedidor.TraderName = CType(data.dtDAA.Rows(0)("ConsignorTraderName"), String)
        Expedidor.StreetName = CType(data.dtDAA.Rows(0)("ConsignorStreetName"), String)
        Expedidor.Postcode = CType(data.dtDAA.Rows(0)("ConsignorPostCode"), String)
        Expedidor.City = CType(data.dtDAA.Rows(0)("ConsignorCity"), String)

        Return Expedidor

    End Function

    ''' <summary>
    ''' Preparación del Lugar Despacho del Envio del DAA al IE815 (PlaceOfDispatchTraderType)
    ''' </summary>
    ''' <param name="data">DataTable con la información del DAA</param>
    ''' <param name="services">Servidor de tareas</param>
    ''' <returns>PlaceOfDispatchTraderType con los datos del Lugar Despacho del D.A.A.</returns>
    <Task()> Public Shared Function GetEnvioDAALugarDespacho(ByVal data As DataProcesoEnvioDAA, ByVal services As ServiceProvider) As IE815_DAA_Intra.PlaceOfDispatchTraderType

        Dim LugarDespacho As New IE815_DAA_Intra.PlaceOfDispatchTraderType

        LugarDespacho.language = CType(data.dtDAA.Rows(0)("language"), String)
        ' Concatenating String.Empty turns a null warehouse reference into an empty string instead
        ' of failing the conversion.
        LugarDespacho.ReferenceOfTaxWarehouse = CStr(data.dtDAA.Rows(0)("ReferenceOfTaxWarehouse") & String.Empty)

        If Length(data.dtDAA.Rows(0)("PlaceOfDispathTraderName")) > 0 Then
            LugarDespacho.TraderName = CType(data.dtDAA.Rows(0)("PlaceOfDispathTraderName"), String)
        End If
        If Length(data.dtDAA.Rows(0)("PlaceOfDispathStreetName")) > 0 Then
            LugarDespacho.StreetName = CType(data.dtDAA.Rows(0)("PlaceOfDispathStreetName"), String)
        End If
        If Length(data.dtDAA.Rows(0)("PlaceOfDispathPostcode")) > 0 Then
            LugarDespacho.Postcode = CType(data.dtDAA.Rows(0)("PlaceOfDispathPostcode"), String)
        End If
        If Length(data.dtDAA.Rows(0)("PlaceOfDispathCity")) > 0 Then
            LugarDespacho.City = CType(data.dtDAA.Rows(0)("PlaceOfDispathCity"), String)
        End If


        ' The place of dispatch is sent only when a warehouse reference, name or street is
        ' present. A postcode or city alone is not enough, and in that case the function ends
        ' without a Return and yields Nothing.
        If Length(LugarDespacho.ReferenceOfTaxWarehouse) > 0 OrElse Length(LugarDespacho.TraderName) > 0 OrElse Length(LugarDespacho.StreetName) > 0 Then

            Return LugarDespacho

        End If

    End Function

    ''' <summary>
    ''' Preparación del Lugar Entrega del Envio del DAA al IE815 (DeliveryPlaceTraderType)
    ''' </summary>
    ''' <param name="data">DataTable con la información del DAA</param>
    ''' <param name="services">Servidor de tareas</param>
    ''' <returns>DeliveryPlaceTraderType con los datos del Lugar Entrega del D.A.A.</returns>
    <Task()> Public Shared Function GetEnvioDAALugarEntrega(ByVal data As DataProcesoEnvioDAA, ByVal services As ServiceProvider) As IE815_DAA_Intra.DeliveryPlaceTraderType

        Dim LugarEntrega As New IE815_DAA_Intra.DeliveryPlaceTraderType

        ' The trader id is the gate for the whole section: without it Nothing is returned before
        ' any field is read.
        If Length(data.dtDAA.Rows(0)("DeliveryPlaceTraderid")) = 0 Then Return Nothing

        LugarEntrega.language = CType(data.dtDAA.Rows(0)("language"), String)
        LugarEntrega.Traderid = CStr(data.dtDAA.Rows(0)("DeliveryPlaceTraderid") & String.Empty)

        If Length(data.dtDAA.Rows(0)("DeliveryPlaceTraderName")) > 0 Then
            LugarEntrega.TraderName = CType(data.dtDAA.Rows(0)("DeliveryPlaceTraderName"), String)
        End If
        If Length(data.dtDAA.Rows(0)("DeliveryPlaceStreetName")) > 0 Then
            LugarEntrega.StreetName = CType(data.dtDAA.Rows(0)("DeliveryPlaceStreetName"), String)
        End If
        If Length(data.dtDAA.Rows(0)("DeliveryPlacePostcode")) > 0 Then
            LugarEntrega.Postcode = CType(data.dtDAA.Rows(0)("DeliveryPlacePostcode"), String)
        End If
        If Length(data.dtDAA.Rows(0)("DeliveryPlaceCity")) > 0 Then
            LugarEntrega.City = CType(data.dtDAA.Rows(0)("DeliveryPlaceCity"), String)
        End If

        Return LugarEntrega

    End Function

    ''' <summary>
    ''' Preparación del Destinatario del Envio del DAA al IE815 (ConsigneeTraderType)
    ''' </summary>
    ''' <param name="data">DataTable con la información del DAA</param>
    ''' <param name="services">Servidor de tareas</param>
    ''' <returns>ConsigneeTraderType con los datos del Destinatario del D.A.A.</returns>
    <Task()> Public Shared Function GetEnvioDAADestinatario(ByVal data As DataProcesoEnvioDAA, ByVal services As ServiceProvider) As IE815_DAA_Intra.ConsigneeTraderType

        Dim Destinatario As New IE815_DAA_Intra.ConsigneeTraderType

        ' CStr on a null language column throws, so the language must be filled even when the
        ' consignee ends up omitted.
        Destinatario.language = CStr(data.dtDAA.Rows(0)("language"))

        If Length(data.dtDAA.Rows(0)("ConsigneeTraderId")) > 0 Then Destinatario.Traderid = CStr(data.dtDAA.Rows(0)("ConsigneeTraderId"))
        If Length(data.dtDAA.Rows(0)("ConsigneeTraderName")) > 0 Then Destinatario.TraderName = CStr(data.dtDAA.Rows(0)("ConsigneeTraderName"))
        If Length(data.dtDAA.Rows(0)("ConsigneeStreetName")) > 0 Then Destinatario.StreetName = CStr(data.dtDAA.Rows(0)("ConsigneeStreetName"))
        If Length(data.dtDAA.Rows(0)("ConsigneePostCode")) > 0 Then Destinatario.Postcode = CStr(data.dtDAA.Rows(0)("ConsigneePostCode"))
        If Length(data.dtDAA.Rows(0)("ConsigneeCity")) > 0 Then Destinatario.City = CStr(data.dtDAA.Rows(0)("ConsigneeCity"))

        ' The consignee is returned when any of name, street, postcode or city is present. A
        ' trader id alone does not cause the section to be sent.
        If Length(Destinatario.TraderName) > 0 OrElse Length(Destinatario.StreetName) > 0 OrElse Length(Destinatario.Postcode) > 0 OrElse Length(Destinatario.City) > 0 Then

            Return Destinatario

        End If

    End Function

    ''' <summary>
    ''' Preparación de la Aduana de Importación del Envio del DAA al IE815 (DispatchImportOfficeType)
    ''' </summary>
    ''' <param name="data">DataTable con la información del DAA</param>
    ''' <param name="services">Servidor de tareas</param>
    ''' <returns>DispatchImportOfficeType con los datos de la Aduana de Importación del D.A.A.</returns>
    <Task()> Public Shared Function GetEnvioDAAAduanaImportacion(ByVal data As DataProcesoEnvioDAA, ByVal services As ServiceProvider) As IE815_DAA_Intra.DispatchImportOfficeType

        Dim AduanaImportacion As New IE815_DAA_Intra.DispatchImportOfficeType

        If Length(data.dtDAA.Rows(0)("ReferenceNumberImportOffice")) > 0 Then
            AduanaImportacion.ReferenceNumber = CType(data.dtDAA.Rows(0)("ReferenceNumberImportOffice"), String)
        End If

        ' The import office is returned only when it has a reference number; otherwise the
        ' function ends without a Return and yields Nothing.
        If Length(AduanaImportacion.ReferenceNumber) > 0 Then

            Return AduanaImportacion

        End If

    End Function
    ''' <summary>
    ''' Preparación de la Aduana de Exportación del Envio del DAA al IE815 (DeliveryPlaceCustomsOfficeType)
    ''' </summary>
    ''' <param name="data">DataTable con la información del DAA</param>
    ''' <param name="services">Servidor de tareas</param>
    ''' <returns>DeliveryPlaceCustomsOfficeType con los datos de la Aduana de Exportación del D.A.A.</returns>
    <Task()> Public Shared Function GetEnvioDAAAduanaExportacion(ByVal data As DataProcesoEnvioDAA, ByVal services As ServiceProvider) As IE815_DAA_Intra.DeliveryPlaceCustomsOfficeType

        Dim AduanaExportacion As New IE815_DAA_Intra.DeliveryPlaceCustomsOfficeType

        If Length(data.dtDAA.Rows(0)("CustomsOfficeReferenceNumber")) > 0 Then
            AduanaExportacion.ReferenceNumber = CType(data.dtDAA.Rows(0)("CustomsOfficeReferenceNumber"), String)
        End If

        ' Same rule as the import office: no reference number means Nothing.
        If Length(AduanaExportacion.ReferenceNumber) > 0 Then

            Return AduanaExportacion

        End If

    End Function

    ''' <summary>
    ''' Preparación de la Aduana Expedidora del Envio del DAA al IE815 (CompetentAuthorityDispatchOfficeType)
    ''' </summary>
    ''' <param name="data">DataTable con la información del DAA</param>
    ''' <param name="services">Servidor de tareas</param>
    ''' <returns>CompetentAuthorityDispatchOfficeType con los datos de la Aduana Expedidora del D.A.A.</returns>
    <Task()> Public Shared Function GetEnvioDAAAduanaExpedidora(ByVal data As DataProcesoEnvioDAA, ByVal services As ServiceProvider) As IE815_DAA_Intra.CompetentAuthorityDispatchOfficeType

        Dim AduanaExpedidora As New IE815_DAA_Intra.CompetentAuthorityDispatchOfficeType

        ' The reference is converted with no null check, so a null OfficeReferenceNumber fails
        ' here rather than giving Nothing.
        AduanaExpedidora.ReferenceNumber = CType(data.dtDAA.Rows(0)("OfficeReferenceNumber"), String)

        If Length(AduanaExpedidora.ReferenceNumber) > 0 Then

            Return AduanaExpedidora

        End If

    End Function

    ''' <summary>
    ''' Preparación de la Garantía del Envio del DAA al IE815 (MovementGuaranteeType)
    ''' </summary>
    ''' <param name="data">DataTable con la información del DAA</param>
    ''' <param name="services">Servidor de tareas</param>
    ''' <returns>MovementGuaranteeType con los datos de la Garantía del D.A.A.</returns>
    <Task()> Public Shared Function GetEnvioDAAGarantia(ByVal data As DataProcesoEnvioDAA, ByVal services As ServiceProvider) As IE815_DAA_Intra.MovementGuaranteeType

        Dim Garantia As New IE815_DAA_Intra.MovementGuaranteeType

        ' Fifteen guarantor codes are mapped, each a string of the digits 1 to 5. An unmatched
        ' value leaves the default code, but the guarantee is still returned.
        Select Case data.dtDAA.Rows(0)("GuarantorTypeCode")
            Case "1"
                Garantia.GuarantorTypeCode = Global.Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra.GuarantorTypeCode.Item1
            Case "12"
                Garantia.GuarantorTypeCode = Global.Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra.GuarantorTypeCode.Item12
            Case "123"
                Garantia.GuarantorTypeCode = Global.Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra.GuarantorTypeCode.Item123
            Case "1234"
                Garantia.GuarantorTypeCode = Global.Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra.GuarantorTypeCode.Item1234
            Case "13"
                Garantia.GuarantorTypeCode = Global.Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra.GuarantorTypeCode.Item13
            Case "134"
                Garantia.GuarantorTypeCode = Global.Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra.GuarantorTypeCode.Item134
            Case "14"
                Garantia.GuarantorTypeCode = Global.Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra.GuarantorTypeCode.Item14
            Case "2"
                Garantia.GuarantorTypeCode = Global.Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra.GuarantorTypeCode.Item2
            Case "23"
                Garantia.GuarantorTypeCode = Global.Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra.GuarantorTypeCode.Item23
            Case "234"
                Garantia.GuarantorTypeCode = Global.Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra.GuarantorTypeCode.Item234
            Case "24"
                Garantia.GuarantorTypeCode = Global.Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra.GuarantorTypeCode.Item24
            Case "3"
                Garantia.GuarantorTypeCode = Global.Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra.GuarantorTypeCode.Item3
            Case "34"
                Garantia.GuarantorTypeCode = Global.Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra.GuarantorTypeCode.Item34
            Case "4"
                Garantia.GuarantorTypeCode = Global.Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra.GuarantorTypeCode.Item4
            Case "5"
                Garantia.GuarantorTypeCode = Global.Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra.GuarantorTypeCode.Item5
        End Select

        Return Garantia

    End Function

    ''' <summary>
    ''' Preparación del Organizador Transporte del Envio del DAA al IE815 (TransportArrangerTraderType)
    ''' </summary>
    ''' <param name="data">DataTable con la información del DAA</param>
    ''' <param name="services">Servidor de tareas</param>
    ''' <returns>TransportArrangerTraderType con los datos del Organizador Transporte del D.A.A.</returns>
    <Task()> Public Shared Function GetEnvioDAAOrganizadorTransporte(ByVal data As DataProcesoEnvioDAA, ByVal services As ServiceProvider) As IE815_DAA_Intra.TransportArrangerTraderType

        Dim OrganizadorTransporte As New IE815_DAA_Intra.TransportArrangerTraderType

        ' Unlike the place of dispatch and the consignee, the arranger needs all four address
        ' parts below before it is sent. The VAT number stays optional.
        OrganizadorTransporte.language = CType(data.dtDAA.Rows(0)("language"), String)
        If Length(data.dtDAA.Rows(0)("TransportArrangerVatNumber")) > 0 Then
            OrganizadorTransporte.VatNumber = CType(data.dtDAA.Rows(0)("TransportArrangerVatNumber"), String)
        End If
        If Length(data.dtDAA.Rows(0)("TransportArrangerTraderName")) > 0 Then
            OrganizadorTransporte.TraderName = CType(data.dtDAA.Rows(0)("TransportArrangerTraderName"), String)
        End If
        If Length(data.dtDAA.Rows(0)("TransportArrangerStreetName")) > 0 Then
            OrganizadorTransporte.StreetName = CType(data.dtDAA.Rows(0)("TransportArrangerStreetName"), String)
        End If
        If Length(data.dtDAA.Rows(0)("TransportArrangerPostcode")) > 0 Then
            OrganizadorTransporte.Postcode = CType(data.dtDAA.Rows(0)("TransportArrangerPostcode"), String)
        End If
        If Length(data.dtDAA.Rows(0)("TransportArrangerCity")) > 0 Then
            OrganizadorTransporte.City = CType(data.dtDAA.Rows(0)("TransportArrangerCity"), String)
        End If

        ' All four of name, street, postcode and city must be present. If any is missing, Nothing
        ' is returned and the arranger is omitted.
        If Length(OrganizadorTransporte.TraderName) > 0 AndAlso Length(OrganizadorTransporte.StreetName) > 0 AndAlso Length(OrganizadorTransporte.Postcode) > 0 AndAlso Length(OrganizadorTransporte.City) > 0 Then

            Return OrganizadorTransporte

        End If

    End Function

    ''' <summary>
    ''' Preparación del Transportista del Envio del DAA al IE815 (FirstTransporterTraderType)
    ''' </summary>
    ''' <param name="data">DataTable con la información del DAA</param>
    ''' <param name="services">Servidor de tareas</param>
    ''' <returns>FirstTransporterTraderType con los datos del Transportista del D.A.A.</returns>
    <Task()> Public Shared Function GetEnvioDAATransportista(ByVal data As DataProcesoEnvioDAA, ByVal services As ServiceProvider) As IE815_DAA_Intra.FirstTransporterTraderType

        Dim Transportista As New IE815_DAA_Intra.FirstTransporterTraderType

        ' The first transporter follows the same all-four-parts rule as the transport arranger.
        Transportista.language = CType(data.dtDAA.Rows(0)("language"), String)
        If Length(data.dtDAA.Rows(0)("FirstTransporterVatNumber")) > 0 Then
            Transportista.VatNumber = CType(data.dtDAA.Rows(0)("FirstTransporterVatNumber"), String)
        End If
        If Length(data.dtDAA.Rows(0)("FirstTransporterTraderName")) > 0 Then
            Transportista.TraderName = CType(data.dtDAA.Rows(0)("FirstTransporterTraderName"), String)
        End If
        If Length(data.dtDAA.Rows(0)("FirstTransporterStreetName")) > 0 Then
            Transportista.StreetName = CType(data.dtDAA.Rows(0)("FirstTransporterStreetName"), String)
        End If
        If Length(data.dtDAA.Rows(0)("FirstTransporterPostcode")) > 0 Then
            Transportista.Postcode = CType(data.dtDAA.Rows(0)("FirstTransporterPostcode"), String)
        End If
        If Length(data.dtDAA.Rows(0)("FirstTransporterCity")) > 0 Then
            Transportista.City = CType(data.dtDAA.Rows(0)("FirstTransporterCity"), String)
        End If

        ' For example, a transporter with name, street and city but no postcode is omitted
        ' entirely.
        If Length(Transportista.TraderName) > 0 AndAlso Length(Transportista.StreetName) > 0 AndAlso Length(Transportista.Postcode) > 0 AndAlso Length(Transportista.City) > 0 Then

            Return Transportista

        End If

    End Function

    ''' <summary>
    ''' Preparación del Modo de Transporte del Envio del DAA al IE815 (TransportModeType)
    ''' </summary>
    ''' <param name="data">DataTable con la información del DAA</param>
    ''' <param name="services">Servidor de tareas</param>
    ''' <returns>TransportModeType con los datos del Modo de Transporte del D.A.A.</returns>
    <Task()> Public Shared Function GetEnvioDAAModoTransporte(ByVal data As DataProcesoEnvioDAA, ByVal services As ServiceProvider) As IE815_DAA_Intra.TransportModeType

        Dim ModoTransporte As New IE815_DAA_Intra.TransportModeType

        ' The mode code is mandatory. The complementary information is created only when its text
        ' exists, and it carries the header language.
        ModoTransporte.TransportModeCode = CType(data.dtDAA.Rows(0)("TransportModeCode"), String)

        If Length(data.dtDAA.Rows(0)("TransportModeComplementaryInformation")) > 0 Then

            ModoTransporte.ComplementaryInformation = New IE815_DAA_Intra.LSDComplementaryInformationType
            ModoTransporte.ComplementaryInformation.language = CType(data.dtDAA.Rows(0)("language"), String)
            ModoTransporte.ComplementaryInformation.Value = CType(data.dtDAA.Rows(0)("TransportModeComplementaryInformation"), String)

        End If

        Return ModoTransporte

    End Function

    ''' <summary>
    ''' Preparación de los Detalles Transporte del Envio del DAA al IE815 (TransportDetailsType())
    ''' </summary>
    ''' <param name="data">DataTable con la información del DAA</param>
    ''' <param name="services">Servidor de tareas</param>
    ''' <returns>TransportDetailsType() con los datos de los Detalles del Transporte del D.A.A.</returns>
    <Task()> Public Shared Function GetEnvioDAADetalleTransporte(ByVal data As DataProcesoEnvioDAA, ByVal services As ServiceProvider) As IE815_DAA_Intra.TransportDetailsType()

        ' Remains Nothing when the view has no rows, which makes the function return Nothing.
        Dim TransportDetailsType() As IE815_DAA_Intra.TransportDetailsType

        ' Transport units are read from their own view using the header's IDDAA, which must
        ' convert to a Guid.
        Dim dt As DataTable = New DataEngine().Filter(DAA_INTRACOMUNITARIO_VIEWS.Transporte, New FilterItem("IDDAA", CType(data.dtDAA.Rows(0)("IDDAA"), Guid)))

        If dt.Rows.Count > 0 Then

            ' Starts as an empty array and grows by one per row: with 3 transport rows the length
            ' goes 0, 1, 2, 3.
            ReDim TransportDetailsType(-1)

            For Each dr As DataRow In dt.Rows

                Dim DetalleTransporte As New IE815_DAA_Intra.TransportDetailsType

                ' Code and identity are always set, with a null column becoming an empty string.
                ' Seal and complementary information are added only when present, and both take
                ' the header language.
                DetalleTransporte.TransportUnitCode = CStr(dr("TransportUnitCode") & String.Empty)
                DetalleTransporte.IdentityOfTransportUnits = CStr(dr("IdentityOfTransportUnits") & String.Empty)
                If Length(dr("ComercialSealIdentification")) > 0 Then
                    DetalleTransporte.CommercialSealIdentification = CType(dr("ComercialSealIdentification"), String)
                End If
                If Length(dr("ComplementaryInformation")) > 0 Then
                    DetalleTransporte.ComplementaryInformation = New IE815_DAA_Intra.LSDComplementaryInformationType
                    DetalleTransporte.ComplementaryInformation.language = CType(data.dtDAA.Rows(0)("language"), String)
                    DetalleTransporte.ComplementaryInformation.Value = CType(dr("ComplementaryInformation"), String)
                End If
                If Length(dr("SealInformation")) > 0 Then
                    DetalleTransporte.SealInformation = New IE815_DAA_Intra.LSDSealInformationType
                    DetalleTransporte.SealInformation.language = CType(data.dtDAA.Rows(0)("language"), String)
                    DetalleTransporte.SealInformation.Value = CType(dr("SealInformation"), String)
                End If

                ReDim Preserve TransportDetailsType(TransportDetailsType.Length)
                TransportDetailsType(TransportDetailsType.Length - 1) = DetalleTransporte

            Next

            ' Every row adds one entry, so this check holds whenever the view returned rows.
            If TransportDetailsType.Count > 0 Then

                Return TransportDetailsType

            End If

        End If

    End Function

#Region "Datos del DAA"

    ''' <summary>
    ''' Preparación de los Datos del D.A.A. al IE815 (EaadDraftType)
    ''' </summary>
    ''' <param name="data">DataTable con la información del DAA</param>
    ''' <param name="services">Servidor de tareas</param>
    ''' <returns>EaadDraftType con los datos de los Datos del D.A.A.</returns>
    <Task()> Public Shared Function GetEnvioDAADatosDAA(ByVal data As DataProcesoEnvioDAA, ByVal services As ServiceProvider) As IE815_DAA_Intra.EaadDraftType

        Dim DatosDAA As New IE815_DAA_Intra.EaadDraftType

        ' LRN, invoice number and dispatch date are converted without null checks and must be
        ' filled. Invoice date and dispatch time are optional and set their Specified flags only
        ' when present.
        DatosDAA.LocalReferenceNumber = CType(data.dtDAA.Rows(0)("LocalReferenceNumber"), String)
        DatosDAA.InvoiceNumber = CType(data.dtDAA.Rows(0)("InvoiceNumber"), String)

        If Not IsDBNull(data.dtDAA.Rows(0)("InvoiceDate")) Then
            DatosDAA.InvoiceDate = CType(data.dtDAA.Rows(0)("InvoiceDate"), Date)
            DatosDAA.InvoiceDateSpecified = True
        End If

        ' Only origin codes "1" and "2" are mapped; other values leave the default.
        Select Case data.dtDAA.Rows(0)("OriginTypeCode")
            Case "1"
                DatosDAA.OriginTypeCode = Global.Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra.OriginTypeCode.Item1
            Case "2"
                DatosDAA.OriginTypeCode = Global.Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra.OriginTypeCode.Item2
        End Select

        DatosDAA.DateOfDispatch = CType(data.dtDAA.Rows(0)("DateOfDispatch"), Date)

        If Not IsDBNull(data.dtDAA.Rows(0)("TimeOfDispatch")) Then
            DatosDAA.TimeOfDispatch = CType(data.dtDAA.Rows(0)("TimeOfDispatch"), Date)
            DatosDAA.TimeOfDispatchSpecified = True
        End If
        If Length(data.dtDAA.Rows(0)("AutCesionInfAgri")) > 0 Then
            DatosDAA.AutCesionInfAgri = CType(data.dtDAA.Rows(0)("AutCesionInfAgri"), String)
        End If

        ' The import documents are built here and nested inside the draft data, not in the body
        ' directly.
        DatosDAA.ImportSad = ProcessServer.ExecuteTask(Of DataProcesoEnvioDAA, ImportSadType())(AddressOf GetEnvioDAAImportacion, data, services)

        Return DatosDAA

    End Function

    ''' <summary>
    ''' Preparación del Documento Admistrativo de Importación del Envio del DAA al IE815 (ImportSadType())
    ''' </summary>
    ''' <param name="data">DataTable con la información del DAA</param>
    ''' <param name="services">Servidor de tareas</param>
    ''' <returns>ImportSadType() con los datos de los Documentos Admistrativos de Importación del D.A.A.</returns>
    <Task()> Public Shared Function GetEnvioDAAImportacion(ByVal data As DataProcesoEnvioDAA, ByVal services As ServiceProvider) As IE815_DAA_Intra.ImportSadType()

        Dim ImportSadType(-1) As IE815_DAA_Intra.ImportSadType
        ' The nine DuaImportacion columns are scanned in order, and each must exist in the header
        ' view because indexing a missing column throws.
        Dim Dua() As String = {"DuaImportacion01", "DuaImportacion02", "DuaImportacion03", "DuaImportacion04", "DuaImportacion05", "DuaImportacion06", "DuaImportacion07", "DuaImportacion08", "DuaImportacion09"}
        Dim strDua As String

        For Each strDua In Dua
            ' Only filled columns are appended, so with just 01 and 03 filled the result has two
            ' entries in that order. With none filled, Nothing is returned.
            If Length(data.dtDAA.Rows(0)(strDua)) > 0 Then
                ReDim Preserve ImportSadType(ImportSadType.Length)
                ImportSadType(ImportSadType.Length - 1) = New IE815_DAA_Intra.ImportSadType
                ImportSadType(ImportSadType.Length - 1).ImportSadNumber = CType(data.dtDAA.Rows(0)(strDua), String)
            End If
        Next
        If ImportSadType.Count > 0 Then
            Return ImportSadType
        End If

    End Function

    ''' <summary>
    ''' Preparación de los Datos Complementarios del D.A.A. al IE815 (HeaderEaadType)
    ''' </summary>
    ''' <param name="data">DataTable con la información del DAA</param>
    ''' <param name="services">Servidor de tareas</param>
    ''' <returns>HeaderEaadType con los datos de los Datos Complementarios del D.A.A.</returns>
    <Task()> Public Shared Function GetEnvioDAADatosComplementariosDAA(ByVal data As DataProcesoEnvioDAA, ByVal services As ServiceProvider) As IE815_DAA_Intra.HeaderEaadType

        Dim DatosComplementarios As New IE815_DAA_Intra.HeaderEaadType

        ' Destination codes "1" to "8" and transport arrangement codes "1" to "4" are mapped.
        ' Unmatched values leave the defaults, and JourneyTime is mandatory.
        Select Case data.dtDAA.Rows(0)("DestinationTypeCode")
            Case "1"
                DatosComplementarios.DestinationTypeCode = Global.Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra.DestinationTypeCode.Item1
            Case "2"
                DatosComplementarios.DestinationTypeCode = Global.Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra.DestinationTypeCode.Item2
            Case "3"
                DatosComplementarios.DestinationTypeCode = Global.Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra.DestinationTypeCode.Item3
            Case "4"
                DatosComplementarios.DestinationTypeCode = Global.Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra.DestinationTypeCode.Item4
            Case "5"
                DatosComplementarios.DestinationTypeCode = Global.Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra.DestinationTypeCode.Item5
            Case "6"
                DatosComplementarios.DestinationTypeCode = Global.Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra.DestinationTypeCode.Item6
            Case "7"
                DatosComplementarios.DestinationTypeCode = Global.Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra.DestinationTypeCode.Item7
            Case "8"
                DatosComplementarios.DestinationTypeCode = Global.Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra.DestinationTypeCode.Item8
        End Select
        DatosComplementarios.JourneyTime = CType(data.dtDAA.Rows(0)("JourneyTime"), String)
        Select Case data.dtDAA.Rows(0)("TransportArrangement")
            Case "1"
                DatosComplementarios.TransportArrangement = Global.Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra.TransportArrangement.Item1
            Case "2"
                DatosComplementarios.TransportArrangement = Global.Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra.TransportArrangement.Item2
            Case "3"
                DatosComplementarios.TransportArrangement = Global.Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra.TransportArrangement.Item3
            Case "4"
                DatosComplementarios.TransportArrangement = Global.Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra.TransportArrangement.Item4
        End Select

        Return DatosComplementarios

    End Function

    ''' <summary>
    ''' Preparación de los Documentos Certificados del Envio del DAA al IE815 (DocumentCertificateType())
    ''' </summary>
    ''' <param name="data">DataTable con la información del DAA</param>
    ''' <param name="services">Servidor de tareas</param>
    ''' <returns>DocumentCertificateType() con los datos de los Documentos Certificados del D.A.A.</returns>
    <Task()> Public Shared Function GetEnvioDAADocumentosCertificados(ByVal data As DataProcesoEnvioDAA, ByVal services As ServiceProvider) As IE815_DAA_Intra.DocumentCertificateType()

        ' Remains Nothing when the documents view has no rows.
        Dim DocumentCertificateType() As IE815_DAA_Intra.DocumentCertificateType
        Dim dt As DataTable = New DataEngine().Filter(DAA_INTRACOMUNITARIO_VIEWS.Documentos, New FilterItem("IDDAA", CType(data.dtDAA.Rows(0)("IDDAA"), Guid)))

        If dt.Rows.Count > 0 Then

            ReDim DocumentCertificateType(-1)

            For Each dr As DataRow In dt.Rows

                Dim Documento As New IE815_DAA_Intra.DocumentCertificateType

                If Length(dr("DocumentDescription")) > 0 Then
                    Documento.DocumentDescription = New IE815_DAA_Intra.LSDDocumentDescriptionType
                    Documento.DocumentDescription.language = CType(data.dtDAA.Rows(0)("language"), String)
                    Documento.DocumentDescription.Value = CType(dr("DocumentDescription"), String)
                End If
                If Length(dr("ReferenceOfDocument")) > 0 Then
                    Documento.ReferenceOfDocument = New IE815_DAA_Intra.LSDReferenceOfDocumentType
                    Documento.ReferenceOfDocument.language = CType(data.dtDAA.Rows(0)("language"), String)
                    Documento.ReferenceOfDocument.Value = CType(dr("ReferenceOfDocument"), String)
                End If

                ' A document is kept only if it has a description or a reference, so 3 rows with
                ' one of them empty on both give an array of 2.
                If Not Documento.DocumentDescription Is Nothing OrElse Not Documento.ReferenceOfDocument Is Nothing Then
                    ReDim Preserve DocumentCertificateType(DocumentCertificateType.Length)
                    DocumentCertificateType(DocumentCertificateType.Length - 1) = Documento
                End If

            Next

            ' Can be False even when rows exist, if every document was empty, and in that case
            ' Nothing is returned.
            If DocumentCertificateType.Count > 0 Then

                Return DocumentCertificateType

            End If

        End If

    End Function

    ''' <summary>
    ''' Preparación de las Partidas del Envio del DAA al IE815 (BodyEaadType())
    ''' </summary>
    ''' <param name="data">DataTable con la información del DAA</param>
    ''' <param name="services">Servidor de tareas</param>
    ''' <returns>BodyEaadType() con los datos de las Partidas del D.A.A.</returns>
    <Task()> Public Shared Function GetEnvioDAAPartidas(ByVal data As DataProcesoEnvioDAA, ByVal services As ServiceProvider) As IE815_DAA_Intra.BodyEaadType()

        ' Starts empty and grows by one per line that passes validation.
        Dim BodyEaadType(-1) As IE815_DAA_Intra.BodyEaadType
        ' Despite its name, it holds each line's IDDAALinea, which is used to fetch that line's
        ' packages and wine data.
        Dim IDDAA As Guid
        Dim dt As DataTable = New DataEngine().Filter(DAA_INTRACOMUNITARIO_VIEWS.Lineas, New FilterItem("IDDAA", CType(data.dtDAA.Rows(0)("IDDAA"), Guid)))

        If dt.Rows.Count > 0 Then

            For Each dr As DataRow In dt.Rows

                ' Lines rejected by the line validation task are skipped here without any record,
                ' so the message can carry fewer items than the view holds.
                If ProcessServer.ExecuteTask(Of DataRow, Boolean)(AddressOf EMCSGeneral.ValidarDatosDAAIntracomunitarioLinea, dr, services) Then

                    Dim IdPartida As New IE815_DAA_Intra.BodyEaadType()

                    ' Reference, excise code and CN code are converted without null checks and
                    ' must be present on every valid line.
                    IdPartida.BodyRecordUniqueReference = CType(dr("BodyRecordUniqueReference"), String)
                    IdPartida.ExciseProductCode = CType(dr("ExciseProductCode"), String)
                    IdPartida.CnCode = CType(dr("CnCode"), String)
                    ' Quantity and the two weights accept either a string, parsed through
                    ' EMCSUtilidades.StringToDecimal, or a value convertible to Decimal.
                    If TypeOf (dr("Quantity")) Is String Then
                        IdPartida.Quantity = EMCSUtilidades.StringToDecimal(dr("Quantity"), 2)
                    Else
                        IdPartida.Quantity = CType(dr("Quantity"), Decimal)
                    End If
                    If TypeOf (dr("GrossWeight")) Is String Then
                        IdPartida.GrossWeight = EMCSUtilidades.StringToDecimal(dr("GrossWeight"), 2)
                    Else
                        IdPartida.GrossWeight = CType(dr("GrossWeight"), Decimal)
                    End If
                    If TypeOf (dr("NetWeight")) Is String Then
                        IdPartida.NetWeight = EMCSUtilidades.StringToDecimal(dr("NetWeight"), 2)
                    Else
                        IdPartida.NetWeight = CType(dr("NetWeight"), Decimal)
                    End If
                    ' Alcoholic strength and degree Plato are optional columns: they are read only
                    ' when the view has them, is non-empty and holds a numeric value, and only
                    ' then is the matching Specified flag set.
                    If dr.Table.Columns.Contains("AlcoholicStrength") AndAlso Length(dr("AlcoholicStrength")) > 0 AndAlso IsNumeric(dr("AlcoholicStrength")) Then
                        If TypeOf (dr("AlcoholicStrength")) Is String Then
                            IdPartida.AlcoholicStrength = EMCSUtilidades.StringToDecimal(dr("AlcoholicStrength"), 2)
                        Else
                            IdPartida.AlcoholicStrength = CType(dr("AlcoholicStrength"), Decimal)
                        End If
                        IdPartida.AlcoholicStrengthSpecified = True
                    End If
                    If dr.Table.Columns.Contains("DegreePlato") AndAlso Length(dr("DegreePlato")) > 0 AndAlso IsNumeric(dr("DegreePlato")) Then
                        If TypeOf (dr("DegreePlato")) Is String Then
                            IdPartida.DegreePlato = EMCSUtilidades.StringToDecimal(dr("DegreePlato"), 2)
                        Else
                            IdPartida.DegreePlato = CType(dr("DegreePlato"), Decimal)
                        End If
                        IdPartida.DegreePlatoSpecified = True
                    End If

                    If Length(dr("FiscalMark")) > 0 Then
                        IdPartida.FiscalMark = New IE815_DAA_Intra.LSDFiscalMarkType
                        IdPartida.FiscalMark.language = CType(data.dtDAA.Rows(0)("language"), String)
                        IdPartida.FiscalMark.Value = CType(dr("FiscalMark"), String)
                    End If

                    ' Only "0" and "1" are mapped; any other non-empty value leaves the flag at
                    ' its default.
                    If Length(dr("FiscalMarkUsedFlag")) > 0 Then
                        Select Case dr("FiscalMarkUsedFlag")
                            Case "0"
                                IdPartida.FiscalMarkUsedFlag = Global.Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra.Flag.Item0
                            Case "1"
                                IdPartida.FiscalMarkUsedFlag = Global.Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra.Flag.Item1
                        End Select
                    End If

                    If Length(dr("DesignationOfOrigin")) > 0 Then
                        IdPartida.DesignationOfOrigin = New IE815_DAA_Intra.LSDDesignationOfOriginType
                        IdPartida.DesignationOfOrigin.language = CType(data.dtDAA.Rows(0)("language"), String)
                        IdPartida.DesignationOfOrigin.Value = CType(dr("DesignationOfOrigin"), String)
                    End If

                    If Length(dr("SizeOfProducer")) > 0 Then IdPartida.SizeOfProducer = CType(dr("SizeOfProducer"), String)
                    ' Density also has to be non-zero, so a zero density is left out like a
                    ' missing one.
                    If dr.Table.Columns.Contains("Density") AndAlso Length(dr("Density")) > 0 AndAlso IsNumeric(dr("Density")) AndAlso dr("Density") <> 0 Then
                        If TypeOf (dr("Density")) Is String Then
                            IdPartida.Density = EMCSUtilidades.StringToDecimal(dr("Density"), 2)
                        Else
                            IdPartida.Density = CType(dr("Density"), Decimal)
                        End If
                        IdPartida.DensitySpecified = True
                    End If
                    If Length(dr("BrandNameOfProducts")) > 0 Then
                        IdPartida.BrandNameOfProducts = New IE815_DAA_Intra.LSDBrandNameOfProductsType
                        IdPartida.BrandNameOfProducts.language = CType(data.dtDAA.Rows(0)("language"), String)
                        IdPartida.BrandNameOfProducts.Value = CType(dr("BrandNameOfProducts"), String)
                    End If
                    If Length(dr("CommercialDescription")) > 0 Then
                        IdPartida.CommercialDescription = New IE815_DAA_Intra.LSDCommercialDescriptionType
                        IdPartida.CommercialDescription.language = CType(data.dtDAA.Rows(0)("language"), String)
                        IdPartida.CommercialDescription.Value = CType(dr("CommercialDescription"), String)
                    End If
                    ' EpigrafeProducto is converted with CStr and no guard, so a null value on a
                    ' valid line fails here.
                    IdPartida.EpigrafeProducto = CStr(dr("EpigrafeProducto"))

                    IDDAA = CType(dr("IDDAALinea"), Guid)
                    ' Packages and wine data for the line are fetched by line identifier, with the
                    ' header table passed along for the language.
                    Dim DatosLinea As New DataProcesoEnvioDaaLinea(IDDAA, data.dtDAA)

                    IdPartida.Package = ProcessServer.ExecuteTask(Of DataProcesoEnvioDaaLinea, PackageType())(AddressOf GetEnvioDAAEmpaquetado, DatosLinea, services)
                    IdPartida.WineProduct = ProcessServer.ExecuteTask(Of DataProcesoEnvioDaaLinea, WineProductType)(AddressOf GetEnvioDAAProductoVitivinicola, DatosLinea, services)

                    ReDim Preserve BodyEaadType(BodyEaadType.Length)
                    BodyEaadType(BodyEaadType.Length - 1) = IdPartida
                End If
            Next
        End If
        ' Nothing is returned when no line survived validation or the view was empty.
        If BodyEaadType.Count > 0 Then

            Return BodyEaadType

        End If

    End Function

    ''' <summary>
    ''' Preparación del Empaquetado del Envio del DAA al IE815 (PackageType())
    ''' </summary>
    ''' <param name="data">DataRow con la información de la línea del DAA</param>
    ''' <param name="services">Servidor de tareas</param>
    ''' <returns>PackageType() con los datos del Empaquetado del D.A.A.</returns>
    <Task()> Public Shared Function GetEnvioDAAEmpaquetado(ByVal data As DataProcesoEnvioDaaLinea, ByVal services As ServiceProvider) As IE815_DAA_Intra.PackageType()

        ' Starts empty and gains one package per row. When there are none, Nothing is returned.
        Dim PackageType(-1) As IE815_DAA_Intra.PackageType
        Dim dt As DataTable = New DataEngine().Filter(DAA_INTRACOMUNITARIO_VIEWS.Empaquetado, New FilterItem("IDDAALinea", data.IDDAALinea))

        If dt.Rows.Count > 0 Then

            For Each dr As DataRow In dt.Rows

                Dim Documento As New IE815_DAA_Intra.PackageType

                ' A package without a kind is reported through ApplicationService.GenerateError;
                ' if that call returns, the package is still added without a kind.
                If Length(dr("KindOfPackages")) > 0 Then
                    Documento.KindOfPackages = CType(dr("KindOfPackages"), String)
                Else
                    ApplicationService.GenerateError("Debe indicar el Tipo de Envase del Empaquetado Externo.")
                End If
                ' The number of packages is copied only when it is numeric, and it is stored as a
                ' string.
                If Length(dr("NumberOfPackages")) > 0 AndAlso IsNumeric(dr("NumberOfPackages")) Then
                    Documento.NumberOfPackages = CType(dr("NumberOfPackages"), String)
                End If
                If Length(dr("CommercialSealIdentification")) > 0 Then
                    Documento.CommercialSealIdentification = CType(dr("CommercialSealIdentification"), String)
                End If
                If Length(dr("SealInformation")) > 0 Then
                    Documento.SealInformation = New IE815_DAA_Intra.LSDSealInformationType
                    Documento.SealInformation.language = CType(data.dtDaa.Rows(0)("language"), String)
                    Documento.SealInformation.Value = CType(dr("SealInformation"), String)
                End If

                ReDim Preserve PackageType(PackageType.Length)
                PackageType(PackageType.Length - 1) = Documento

            Next

        End If

        If PackageType.Count > 0 Then

            Return PackageType

        End If

    End Function

    ''' <summary>
    ''' Preparación del Producto Vitivinicola del Envio del DAA al IE815 (WineProductType)
    ''' </summary>
    ''' <param name="data">DataRow con la información de la línea del DAA</param>
    ''' <param name="services">Servidor de tareas</param>
    ''' <returns>WineProductType con los datos del Producto Vitivinicola del D.A.A.</returns>
    <Task()> Public Shared Function GetEnvioDAAProductoVitivinicola(ByVal data As DataProcesoEnvioDaaLinea, ByVal services As ServiceProvider) As IE815_DAA_Intra.WineProductType

        ' The line is read again from the Lines view by its own identifier. The same filter is
        ' reused below to limit the wine operations to this line.
        Dim flt As New Filter
        flt.Add(New FilterItem("IDDAALinea", data.IDDAALinea))
        Dim bE As New DataEngine
        Dim d As DataTable = bE.Filter(DAA_INTRACOMUNITARIO_VIEWS.Lineas, flt)
        Dim wpt As New IE815_DAA_Intra.WineProductType
        Dim HayCategoria As Boolean = False

        If d.Rows.Count > 0 Then

            ' HayCategoria becomes True for any non-empty category, even one outside "1" to "5"
            ' that maps to nothing.
            If Length(d.Rows(0)("WineProductCategory")) > 0 Then
                Select Case d.Rows(0)("WineProductCategory")
                    Case "1"
                        wpt.WineProductCategory = Global.Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra.CategoryOfWineProduct.Item1
                    Case "2"
                        wpt.WineProductCategory = Global.Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra.CategoryOfWineProduct.Item2
                    Case "3"
                        wpt.WineProductCategory = Global.Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra.CategoryOfWineProduct.Item3
                    Case "4"
                        wpt.WineProductCategory = Global.Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra.CategoryOfWineProduct.Item4
                    Case "5"
                        wpt.WineProductCategory = Global.Cyrinex.Expertis.Business.EMCS.IE815_DAA_Intra.CategoryOfWineProduct.Item5
                End Select
                HayCategoria = True
            End If

            If Length(d.Rows(0)("WineGrowingZoneCode")) > 0 Then
                wpt.WineGrowingZoneCode = CType(d.Rows(0)("WineGrowingZoneCode"), String)
            End If

            If Length(d.Rows(0)("ThirdCountryOfOrigin")) > 0 Then
                wpt.ThirdCountryOfOrigin = CType(d.Rows(0)("ThirdCountryOfOrigin"), String)
            End If

            If Length(d.Rows(0)("OtherInformation")) > 0 Then
                wpt.OtherInformation = New IE815_DAA_Intra.LSDOtherInformationType
                wpt.OtherInformation.language = CType(data.dtDaa.Rows(0)("language"), String)
                wpt.OtherInformation.Value = CType(d.Rows(0)("OtherInformation"), String)
            End If

            ' The operations filter joins the line filter with an IsNullFilterItem on
            ' WineOperationCode.
            Dim flt2 As New Filter
            flt2.Add(flt)
            flt2.Add(New IsNullFilterItem("WineOperationCode", False))

            Dim dtOp As DataTable = bE.Filter(DAA_INTRACOMUNITARIO_VIEWS.Operaciones, flt2)

            If dtOp.Rows.Count > 0 Then

                ReDim wpt.WineOperation(-1)

                For Each r As DataRow In dtOp.Rows

                    ' Each operation row still needs a non-empty code; an empty one is reported
                    ' through ApplicationService.GenerateError.
                    If Length(r("WineOperationCode")) > 0 Then
                        ReDim Preserve wpt.WineOperation(wpt.WineOperation.Length)
                        wpt.WineOperation(wpt.WineOperation.Length - 1) = New IE815_DAA_Intra.WineOperationType
                        wpt.WineOperation(wpt.WineOperation.Length - 1).WineOperationCode = CType(r("WineOperationCode"), String)
                    Else
                        ApplicationService.GenerateError("Debe indicar el Código de Operación en el Vino.")
                    End If

                Next

            End If


        End If

        ' The wine product is returned only when a category was found or at least one operation
        ' was added. Zone, country or other information alone do not cause it to be sent.
        If HayCategoria OrElse (Not wpt.WineOperation Is Nothing AndAlso wpt.WineOperation.Count > 0) Then

            Return wpt

        End If

        Return Nothing

    End Function
#End Region

#End Region


End Class
