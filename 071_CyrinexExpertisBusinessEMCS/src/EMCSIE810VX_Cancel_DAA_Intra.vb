' Builds the cancellation message for an intra-community DAA and processes the reply AEAT sends
' back. PrepararMensajeCancelacionDAAIntracomunitario reads the cancellation data from a view and
' validates it. It then builds the root, header and body through separate tasks that all share one
' DataProcesoEnvioCancelacionDAA wrapper. TratarFicheroAEAT_IE810 takes either a rejection (Err)
' or a confirmation (Resp), can save the file, and writes control rows through BdgDAAControlEMCS.
' On a rejection it also posts a user error to LogProcess. On a confirmation it runs
' ValidacionesExpertisCancelDAAIntracomunitario and, if that passes, updates the DAA header inside
' a transaction.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.EMCS.IE810_DAA_Cancel_Intra
Imports System.Web.Services.Protocols
Imports System.Web.Services


Public Class EMCSIE810VX_Cancel_DAA_Intra


    ''' <summary>
    ''' Obtiene las opciones de conexión para llamar al servicio web de la AEAT
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="services"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Task()> Public Shared Function GetUrlService(ByVal data As Object, ByVal services As ServiceProvider) As String
        ' Concatenating String.Empty turns a Nothing setting into an empty string, so the Length
        ' checks below work on a missing value.
        Dim url As String = EMCSSettings.Ie810VX & String.Empty

        'ACUERDATE!!!  Si estamos en PRUEBAS HA QUE CAMBIAR LA DIRECCIÓN A LA DE PRUEBAS 
        If EMCSSettings.ModoPruebas Then
            url = EMCSSettings.Ie810VXPruebas & String.Empty
            If Length(url) = 0 Then ApplicationService.GenerateError("El archivo de configuración de los servicios EMCS no está configurado correctamente. Modo Pruebas.")
        End If

        ' This check is the one that catches an empty production URL outside test mode.
        If Length(url) = 0 Then ApplicationService.GenerateError("El archivo de configuración de los servicios EMCS no está configurado correctamente.")
        Return url
    End Function

    ''' <summary>
    ''' Carries one AEAT reply to TratarFicheroAEAT_IE810. Only one of Resp and Err is expected to
    ''' be set; when both are set, Err wins everywhere it is checked.
    ''' </summary>
    <Serializable()> _
    Public Class DataTratarFicheroAEAT_IE810

        Public IDDaa As Guid
        Public NDaa As String
        Public Resp As IE810_DAA_Cancel_Intra.CD810AType1
        Public Err As IE810_DAA_Cancel_Intra.CD704AType
        Public RutaFicheroEnvio As String
        Public GuardarFichero As Boolean
        ''' <summary>
        ''' The constructor does not set this field, so callers assign it afterwards. When it is
        ''' left empty, a timestamp is used in its place.
        ''' </summary>
        Public MessageIdentifierExpertis As String

        ''' <summary>
        ''' GuardarFichero defaults to True, so the reply is saved unless the caller opts out.
        ''' </summary>
        Public Sub New(ByVal IDDaa As Guid, ByVal NDaa As String, ByVal Resp As IE810_DAA_Cancel_Intra.CD810AType1, ByVal Err As IE810_DAA_Cancel_Intra.CD704AType, ByVal RutaFicheroEnvio As String, Optional ByVal GuardarFichero As Boolean = True)
            Me.IDDaa = IDDaa
            Me.NDaa = NDaa
            Me.Resp = Resp
            Me.Err = Err
            Me.RutaFicheroEnvio = RutaFicheroEnvio
            Me.GuardarFichero = GuardarFichero
        End Sub
    End Class

    ''' <summary>
    ''' AEAT ha respondido con un fichero de respuesta
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="services"></param>
    ''' <remarks></remarks>
    <Task()> Public Shared Sub TratarFicheroAEAT_IE810(ByVal data As DataTratarFicheroAEAT_IE810, ByVal services As ServiceProvider)

        'CASO ESPECIAL VALIDAR QUE LO QUE REVISAMOS ES EL FICHERO IE810 Cancelación
        If Not data Is Nothing AndAlso (Not data.Resp Is Nothing OrElse Not data.Err Is Nothing) Then
            ' The fallback identifier is the current time formatted with FORMATO_FECHA_ID. It is
            ' used only on the receipt control row written after saving.
            Dim MessageIdentifierExpertis As String
            If Length(data.MessageIdentifierExpertis) > 0 Then
                MessageIdentifierExpertis = data.MessageIdentifierExpertis
            Else
                MessageIdentifierExpertis = Format(Now, ETIQ_General.FORMATO_FECHA_ID)
            End If
            ' This single BdgDAAControlEMCS instance performs every control-row update below.
            Dim D As New BdgDAAControlEMCS

            'GUARDAMOS FICHERO
            Dim RutaFicheroEnvio As String
            Dim r As EMCSGeneral.DataGrabarFicheroResult
            ' When saving is skipped, no receipt row is written, and the path passed in is reused
            ' for the later rows.
            If data.GuardarFichero Then
                Dim g As EMCSGeneral.DataGrabarFichero
                ' Err is tested before Resp, so a reply carrying both is saved as an error file
                ' with AEATError set. The outer If guarantees that one branch runs, so r is
                ' assigned before it is read.
                If Not data.Err Is Nothing Then
                    g = New EMCSGeneral.DataGrabarFichero(data.Err, enumEMCSGrabarAduanetTipoFichero.CancelDAAIntra, True, data.RutaFicheroEnvio, False)
                    g.NDAA = data.NDaa
                    g.AEATError = True
                    r = ProcessServer.ExecuteTask(Of EMCSGeneral.DataGrabarFichero, EMCSGeneral.DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, g, services)
                ElseIf Not data.Resp Is Nothing Then
                    g = New EMCSGeneral.DataGrabarFichero(data.Resp, enumEMCSGrabarAduanetTipoFichero.CancelDAAIntra, True, data.RutaFicheroEnvio, False)
                    g.NDAA = data.NDaa
                    r = ProcessServer.ExecuteTask(Of EMCSGeneral.DataGrabarFichero, EMCSGeneral.DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, g, services)
                End If
                Dim dfc As New DataDaaControlEMCS
                dfc.IDDaaControl = System.Guid.NewGuid
                dfc.IDDaa = data.IDDaa
                dfc.Fichero = r.RutaFicheroProcesado
                dfc.FicheroProcesado = r.RutaFicheroProcesado
                dfc.MessageIdentifierExpertis = MessageIdentifierExpertis

                ' The receipt row uses code 0 even when the reply is a rejection. Error rows are
                ' written separately below.
                dfc.CodigoError = CStr(0)
                dfc.DescError = ParseFormatString("Recibida Respuesta Envío de Cancelación de DAA Intracomunitario")
                Dim DT As DataTable = EMCSUtilidades.ObjectToDataTable(dfc, True)
                D.Update(DT)
                ' From here on, rows point to the processed path returned by GrabarFichero rather
                ' than the original send path.
                RutaFicheroEnvio = r.RutaFicheroProcesado
            Else
                RutaFicheroEnvio = data.RutaFicheroEnvio
            End If
            Dim dtErrores As DataTable
            'AEAT HA RESPONDIDO CON UN FICHERO DE ERROR
            If Not data.Err Is Nothing Then
                Dim Err As IE810_DAA_Cancel_Intra.CD704AType = data.Err
                ' The same dfc object is refilled for every functional error. ObjectToDataTable
                ' snapshots it into a one-row table each pass, and that row is copied out before
                ' the next pass overwrites the fields.
                Dim dfc As New DataDaaControlEMCS
                Dim DTc As DataTable
                If Not Err.Body.GenericRefusalMessage.FunctionalError Is Nothing AndAlso Err.Body.GenericRefusalMessage.FunctionalError.Count > 0 Then
                    For Each FunctionalError As IE810_DAA_Cancel_Intra.FunctionalErrorType In Err.Body.GenericRefusalMessage.FunctionalError
                        dfc.IDDaaControl = System.Guid.NewGuid
                        dfc.IDDaa = data.IDDaa
                        dfc.Fichero = RutaFicheroEnvio
                        dfc.FicheroProcesado = RutaFicheroEnvio
                        ' For rejections, the Expertis identifier comes from the AEAT header's
                        ' CorrelationIdentifier, not from the MessageIdentifierExpertis computed
                        ' above.
                        dfc.MessageIdentifierExpertis = Err.Header.CorrelationIdentifier
                        dfc.MessageIdentifierAEAT = Err.Header.MessageIdentifier
                        dfc.CodigoError = CStr(FunctionalError.ErrorType)
                        dfc.DescError = FunctionalError.ErrorReason
                        dfc.LocalizacionError = FunctionalError.ErrorLocation
                        dfc.ValorOriginal = FunctionalError.OriginalAttributeValue
                        DTc = EMCSUtilidades.ObjectToDataTable(dfc, True)
                        ' dtErrores is created lazily by cloning the first snapshot's schema, so
                        ' every row shares its columns. For example, three functional errors give
                        ' three rows, each with its own IDDaaControl, saved in one Update.
                        If dtErrores Is Nothing Then dtErrores = DTc.Clone
                        dtErrores.ImportRow(DTc.Rows(0))
                    Next
                Else
                    ' Without functional error details, a single generic row with code -1 records
                    ' the rejection.
                    dfc.IDDaaControl = System.Guid.NewGuid
                    dfc.IDDaa = data.IDDaa
                    dfc.Fichero = RutaFicheroEnvio
                    dfc.FicheroProcesado = RutaFicheroEnvio
                    dfc.MessageIdentifierExpertis = Err.Header.CorrelationIdentifier
                    dfc.MessageIdentifierAEAT = Err.Header.MessageIdentifier
                    dfc.CodigoError = CStr(-1)
                    dfc.DescError = ParseFormatString("AEAT ha devuelto un Fichero de Error al Envío de Cancelación de DAA Intracomunitario")
                    DTc = EMCSUtilidades.ObjectToDataTable(dfc, True)
                    If dtErrores Is Nothing Then dtErrores = DTc.Clone
                    dtErrores.ImportRow(DTc.Rows(0))
                End If
                D.Update(dtErrores)

                'SACAMOS ERROR EN LA PANTALLA PARA EL USUARIO
                Dim LogProcess As LogProcess = services.GetService(Of LogProcess)()
                Dim ce As New ClassErrors
                ce.MessageError = ParseFormatString("Se han producido errores en el Envío de la Cancelación del DAA Intracomunitario")
                ' ReDim with upper bound Count adds exactly one slot, and the message goes into
                ' that new last slot. For example, 2 existing errors grow to indices 0..2, and
                ' index 2 is set.
                ReDim Preserve LogProcess.Errors(LogProcess.Errors.Count)
                LogProcess.Errors(LogProcess.Errors.Count - 1) = ce
            Else
                Dim Resp As IE810_DAA_Cancel_Intra.CD810AType1 = data.Resp
                'ESTA TODO CORRECTO
                Dim D_DAACabecera As New BdgDAACabecera
                ' The header row is looked up by IDDaa. If none is found, the confirmation is
                ' dropped without writing any control row.
                Dim DT As DataTable = D_DAACabecera.Filter(New FilterItem("IDDaa", data.IDDaa), Nothing, Nothing)
                If DT.Rows.Count > 0 Then
                    Dim DI810VXEx As New DataValidacionesExpertisCancelDAAIntracomunitario(Resp, DT, Resp.Header.CorrelationIdentifier, Resp.Header.MessageIdentifier, RutaFicheroEnvio)
                    ' The header is updated and the confirmation row written only when both
                    ' validations pass. Otherwise the header is left untouched.
                    If ProcessServer.ExecuteTask(Of DataValidacionesExpertisCancelDAAIntracomunitario, Boolean)(AddressOf ValidacionesExpertisCancelDAAIntracomunitario, DI810VXEx, services) Then
                        ' The transaction spans the header update and the confirmation control
                        ' row, and CommitTx closes it after both.
                        AdminData.BeginTx()
                        DT.Rows(0)("UltimoMessageIdentifierCancelacion") = Resp.Header.MessageIdentifier
                        ' Only the file name is stored, without its directory.
                        DT.Rows(0)("UltimoFicheroEnviadoCancelacion") = System.IO.Path.GetFileName(RutaFicheroEnvio)
                        'Otros campos a actualizar en cabecera DAA
                        Dim Atr As IE810_DAA_Cancel_Intra.AttributesType = Resp.Body.ConfirmationOfCancellationOfEaad.Attributes
                        ' The validation date is copied only when its Specified flag is set,
                        ' following the XML-serialization pattern for optional value types.
                        ' Otherwise the column keeps its previous value.
                        If Atr.DateAndTimeOfValidationOfCancellationSpecified Then _
                           DT.Rows(0)("DateAndTimeOfValidationOfCancellation") = Atr.DateAndTimeOfValidationOfCancellation
                        DT.Rows(0)("CertificadoElectronicoCancelacion") = Atr.CertificadoElectronico
                        'End Otros campos a actualizar en cabecera DAA
                        D_DAACabecera.Update(DT)

                        'COMO TODO HA IDO BIEN, GUARDAMOS EL FICHERO
                        Dim dfc As New DataDaaControlEMCS
                        dfc.IDDaaControl = System.Guid.NewGuid
                        dfc.IDDaa = data.IDDaa
                        dfc.Fichero = RutaFicheroEnvio
                        dfc.FicheroProcesado = RutaFicheroEnvio
                        dfc.MessageIdentifierExpertis = Resp.Header.CorrelationIdentifier
                        dfc.MessageIdentifierAEAT = Resp.Header.MessageIdentifier
                        dfc.CodigoError = CStr(0)
                        dfc.DescError = ParseFormatString("Fichero de Respuesta Correcto. ID: ({0}) ", Resp.Header.CorrelationIdentifier)
                        ' dtErrores is reused here to hold the single success row.
                        dtErrores = EMCSUtilidades.ObjectToDataTable(dfc, True)
                        D.Update(dtErrores)

                        AdminData.CommitTx(True)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Extends the base validation data with the AEAT confirmation, and fixes the send type to EMCS
    ''' intra-community.
    ''' </summary>
    <Serializable()> _
    Public Class DataValidacionesExpertisCancelDAAIntracomunitario
        Inherits EMCSGeneral.DataValidacionesExpertis
        Public AcepAEAT As CD810AType1
        Public Sub New(ByVal AcepAEAT As IE810_DAA_Cancel_Intra.CD810AType1, ByVal dtDAA As DataTable, ByVal MessageIdentifierExpertis As String, ByVal MessageIdentifierAEAT As String, ByVal NombreFichero As String)
            MyBase.New(BdgDAACabecera.enumTipoEnvioDAA.EMCSIntracomunitario, dtDAA, MessageIdentifierExpertis, MessageIdentifierAEAT, NombreFichero)
            Me.AcepAEAT = AcepAEAT
        End Sub
    End Class

    ''' <summary>
    ''' Detalle: Se realizan las validaciones de Expertis de los ficheros IE810VX
    ''' </summary>
    ''' <remarks></remarks>
    <Task()> Public Shared Function ValidacionesExpertisCancelDAAIntracomunitario(ByVal data As DataValidacionesExpertisCancelDAAIntracomunitario, ByVal services As ServiceProvider) As Boolean
        'VALIDAMOS EL ARC
        Dim DCampoTexto As New EMCSGeneral.DataValidacionesExpertisCampoTexto(data.TipoEnvioAA, data.dtDAA, data.MessageIdentifierExpertis, data.MessageIdentifierAEAT, data.NombreFichero, data.AcepAEAT.Body.ConfirmationOfCancellationOfEaad.ExciseMovementEaad.AadReferenceCode)
        ' The Boolean result of each task is ignored. Success is judged afterwards from dtCtrl on
        ' this same object, which is reused for the second check with only ValorCampoTexto
        ' changed.
        ProcessServer.ExecuteTask(Of EMCSGeneral.DataValidacionesExpertisCampoTexto, Boolean)(AddressOf EMCSGeneral.ValidarARC, DCampoTexto, services)
        'VALIDAMOS EL IDENTIFICADOR DEL MENSAJE
        DCampoTexto.ValorCampoTexto = data.AcepAEAT.Header.CorrelationIdentifier
        ' The correlation identifier checked here is the one AEAT echoes from the message that was
        ' sent.
        ProcessServer.ExecuteTask(Of EMCSGeneral.DataValidacionesExpertisCampoTexto, Boolean)(AddressOf EMCSGeneral.ValidarIdentificadorMensajeCancelacion, DCampoTexto, services)
        ' Returns True when dtCtrl is Nothing or empty; any control row means a validation failed.
        If Not DCampoTexto.dtCtrl Is Nothing AndAlso DCampoTexto.dtCtrl.Rows.Count <> 0 Then Return False Else Return True
    End Function

    <Serializable()> _
    Public Class DataProcesoEnvioCancelacionDAA
        ''' <summary>
        ''' Every builder reads only Rows(0), so the table must hold at least one row.
        ''' </summary>
        Public dtDAA As DataTable
        Public Sub New(ByVal dtDAA As DataTable)
            Me.dtDAA = dtDAA
        End Sub
    End Class

    ''' <summary>
    ''' If validation fails, the function ends without a Return and so yields Nothing, which callers
    ''' must handle. The root is built first because the header and body are assigned onto it.
    ''' </summary>
    <Task()> Public Shared Function PrepararMensajeCancelacionDAAIntracomunitario(ByVal IDDAA As Guid, ByVal services As ServiceProvider) As CD810AType
        Dim DEng As New BE.DataEngine
        ' The cancellation data is read from the DatosCancelacion view, filtered by the DAA id.
        Dim dtDAA As DataTable = DEng.Filter(CANCEL_DAA_INTRACOMUNITARIO_VIEWS.DatosCancelacion, New FilterItem("IDDAA", IDDAA), Nothing, Nothing, False, False)
        If ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf EMCSGeneral.ValidarDatosCancelacionDAAIntracomunitario, dtDAA, services) Then
            Dim dtCancelacion As New DataProcesoEnvioCancelacionDAA(dtDAA)
            ' All three builders receive the same wrapper and therefore read the same first row.
            Dim Cancelacion As CD810AType = ProcessServer.ExecuteTask(Of DataProcesoEnvioCancelacionDAA, CD810AType)(AddressOf EnvioCancelacionDAANodoRaiz, dtCancelacion, services)
            Cancelacion.Header = ProcessServer.ExecuteTask(Of DataProcesoEnvioCancelacionDAA, HeaderType)(AddressOf EnvioCancelacionDAACab, dtCancelacion, services)
            Cancelacion.Body = ProcessServer.ExecuteTask(Of DataProcesoEnvioCancelacionDAA, BodyType)(AddressOf EnvioCancelacionDAACuerpo, dtCancelacion, services)
            Return Cancelacion
        End If
    End Function

    <Task()> Public Shared Function EnvioCancelacionDAANodoRaiz(ByVal data As DataProcesoEnvioCancelacionDAA, ByVal services As ServiceProvider) As CD810AType
        Dim Nodo As New CD810AType
        ' TestEMCS must hold a Boolean value for this cast. When it is True, the settings' test
        ' indicator is written on the root.
        If CType(data.dtDAA.Rows(0)("TestEMCS"), Boolean) Then Nodo.Test = EMCSSettings.IndicadorModoTest
        Return Nodo
    End Function

    <Task()> Public Shared Function EnvioCancelacionDAACab(ByVal data As DataProcesoEnvioCancelacionDAA, ByVal services As ServiceProvider) As HeaderType
        Dim Cab As New HeaderType
        Cab.MessageSender = CStr(data.dtDAA.Rows(0)("MessageSender"))
        Cab.NombreSender = CStr(data.dtDAA.Rows(0)("NombreSender"))
        ' The recipient comes from the settings, not from the data row.
        Cab.MessageRecipient = EMCSSettings.ReceptorMensajeNDEA
        Cab.DateOfPreparation = CType(data.dtDAA.Rows(0)("DateOfPreparation"), Date)
        ' TimeOfPreparation is optional and is assigned only when the column has content.
        If Length(data.dtDAA.Rows(0)("TimeOfPreparation")) > 0 Then Cab.TimeOfPreparation = CType(data.dtDAA.Rows(0)("TimeOfPreparation"), String)
        Cab.MessageIdentifier = CStr(data.dtDAA.Rows(0)("MessageIdentifier"))
        Return Cab
    End Function

    <Task()> Public Shared Function EnvioCancelacionDAACuerpo(ByVal data As DataProcesoEnvioCancelacionDAA, ByVal services As ServiceProvider) As BodyType
        Dim Cuerpo As New BodyType
        Dim CancelacionNodo As New ConfirmationOfCancellationOfEaadType
        ' The body pairs the document reference with the cancellation reason, each built by its
        ' own task.
        CancelacionNodo.ExciseMovementEaad = ProcessServer.ExecuteTask(Of DataProcesoEnvioCancelacionDAA, ExciseMovementEaadType)(AddressOf GetEnvioCancelacionDAADocumento, data, services)
        CancelacionNodo.Cancellation = ProcessServer.ExecuteTask(Of DataProcesoEnvioCancelacionDAA, CancellationType)(AddressOf GetEnvioCancelacionDAACancelacion, data, services)
        Cuerpo.ConfirmationOfCancellationOfEaad = CancelacionNodo
        Return Cuerpo
    End Function

    <Task()> Public Shared Function GetEnvioCancelacionDAADocumento(ByVal data As DataProcesoEnvioCancelacionDAA, ByVal services As ServiceProvider) As ExciseMovementEaadType
        Dim Docum As New ExciseMovementEaadType
        ' This AadReferenceCode identifies the movement being cancelled.
        Docum.AadReferenceCode = CType(data.dtDAA.Rows(0)("AadReferenceCode"), String)
        Return Docum
    End Function

    <Task()> Public Shared Function GetEnvioCancelacionDAACancelacion(ByVal data As DataProcesoEnvioCancelacionDAA, ByVal services As ServiceProvider) As CancellationType
        Dim Cancelacion As New CancellationType
        Cancelacion.CancellationReasonCode = CType(data.dtDAA.Rows(0)("CancellationReasonCode"), String)
        ' Complementary information is added only when its text is present. Its language is then
        ' read from the language column of the same row.
        If Length(data.dtDAA.Rows(0)("CancellationReasonComplementaryInformation")) > 0 Then
            Cancelacion.ComplementaryInformation = New LSDComplementaryInformationType
            Cancelacion.ComplementaryInformation.language = CType(data.dtDAA.Rows(0)("language"), String)
            Cancelacion.ComplementaryInformation.Value = CType(data.dtDAA.Rows(0)("CancellationReasonComplementaryInformation"), String)
        End If
        Return Cancelacion
    End Function

End Class
