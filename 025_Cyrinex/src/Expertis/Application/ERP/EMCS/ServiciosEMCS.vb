' Sends excise-goods (EMCS) messages to the AEAT web services and records the outcome in local
' tables. Each public method follows the same sequence: a business task prepares the message and
' service URL, the client certificate from EMCSSecurity is attached, the web service is called,
' and the reply goes to another business task that builds the returned LogProcess.
' GetMensajesPendientes asks for the list of pending messages (IE704) and logs the request in the
' inbox table. The two receipt-certificate senders (IE118 internal, IE818 intra-community) sign
' the message with FirmarIE118 or FirmarIE818 first, and write a control row with error code -1 if
' any step fails.
Imports System.Web.Services
Imports System.Security.Cryptography.X509Certificates

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.EMCS
Imports Cyrinex.Expertis.Business.General

Namespace Expertis.Application.ERP.EMCS
    Partial Public Class ServiciosEMCS
        ''' <summary>
        ''' Maximum length of error text saved to DescError. Left keeps the first 500 characters of
        ''' a longer message and returns a shorter one unchanged.
        ''' </summary>
        Protected LENG_MAX_ERROR As Integer = 500

        Protected mCertificado As X509Certificate2

#Region "IE704 - Pedir mensajes pendientes de consulta"
        ''' <summary>
        ''' Returns Nothing when the preparation task yields no data. Otherwise the return value
        ''' comes from TratarListaPendientes on success, or is the error log built in the Catch.
        ''' </summary>
        Public Function GetMensajesPendientes() As LogProcess
            Dim t As BusinessProcesses.Task(Of Object, EMCSBandejaEntrada.DataGetDataPeticionListaMensajesResult)
            Dim box As EMCSBandejaEntrada.DataGetDataPeticionListaMensajesResult
            t = AddressOf EMCSBandejaEntrada.GetDataPeticionListaMensajes
            ' The preparation task takes no input and supplies the service URL, the request body
            ' (datEnt), the processed-file path and the message identifier used below.
            box = ExpertisApp.ExecuteTask(Of Object, EMCSBandejaEntrada.DataGetDataPeticionListaMensajesResult)(t, Nothing)
            If Not box Is Nothing Then
                Dim urlService As String = box.UrlService

                Dim bandejaBDG As New EMCSBandejaEntrada
                Dim rowBDG As DataRow
                Dim tableBDG As DataTable
                Dim idEMCSBandejaEntrada As Guid

                ' The inbox row is created before the call, in the Inicial state, so every request
                ' is recorded whatever the call returns. The Finally block saves it.
                tableBDG = bandejaBDG.AddNew
                rowBDG = tableBDG.NewRow
                ' The new Guid is kept in idEMCSBandejaEntrada so the list processed later can be
                ' linked to this inbox row.
                idEMCSBandejaEntrada = Guid.NewGuid
                rowBDG("IDEMCSBandejaEntrada") = idEMCSBandejaEntrada
                rowBDG("FicheroEnvioProcesado") = box.RutaFicheroProcesado
                rowBDG("MessageIdentifierExpertis") = box.MessageIdentifier
                rowBDG("Tipo") = enumEMCSTipoMensajeBandejaEntrada.EMCSBandejaEntrada_Tipos_IE704
                rowBDG("EstadoSolicitud") = enumEMCSEstadoSolicitud.EMCS_EstadoSolicitud_Inicial
                tableBDG.Rows.Add(rowBDG)

                Dim resultadoIE704 As ListaDec.declaracionType()
                Dim ws As ListaDec.ListaDecV4Service
                Dim Enviado As Boolean
                Dim resultadoProceso As LogProcess

                Try
                    ws = New ListaDec.ListaDecV4Service
                    ws.Url = urlService

                    ' The certificate is attached only when EMCSSecurity returns one. Otherwise
                    ' the request goes out without a client certificate.
                    Dim Certificado As X509Certificate2 = New EMCSSecurity().GetCertificateX509_2
                    If Not Certificado Is Nothing Then ws.ClientCertificates.Add(Certificado)

                    ' Enviado is True only while the remote call is running. If the Catch sees it
                    ' True, the failure happened at the AEAT service, and the message gets the
                    ' translated AEAT prefix; setup errors show ex.Message alone.
                    Enviado = True
                    resultadoIE704 = ws.ListaDecV4(box.datEnt)
                    Enviado = False
                Catch ex As Exception
                    Dim oError As New ClassErrors
                    If Enviado Then oError.MessageError = ExpertisApp.Traslate("Ha ocurrido un error en el sistema de AEAT.") & vbCrLf
                    oError.MessageError &= ex.Message

                    ' resultadoProceso is still unassigned at this point, so a fresh LogProcess is
                    ' created to hold the error.
                    If resultadoProceso Is Nothing Then resultadoProceso = New LogProcess

                    ' Grows Errors by one slot and puts the new error in the last slot. With two
                    ' existing errors, the array becomes three long and index 2 gets oError.
                    ReDim Preserve resultadoProceso.Errors(resultadoProceso.Errors.Count)
                    resultadoProceso.Errors(resultadoProceso.Errors.Count - 1) = oError

                    ' The row is switched to the Error state, with the text truncated to
                    ' LENG_MAX_ERROR, before the Finally block saves it.
                    rowBDG("DescError") = Left(oError.MessageError, LENG_MAX_ERROR)
                    rowBDG("EstadoSolicitud") = enumEMCSEstadoSolicitud.EMCS_EstadoSolicitud_Error
                Finally
                    ' Runs on both success and failure, so the inbox row is always saved, in
                    ' either the Inicial or the Error state.
                    bandejaBDG.Update(tableBDG)
                End Try

                ' After a failed call resultadoIE704 stays Nothing, so this step is skipped and
                ' the error log from the Catch is returned.
                If Not resultadoIE704 Is Nothing Then
                    Dim dataTratar As New EMCSBandejaEntrada.DataTratarListaPendientes(resultadoIE704, idEMCSBandejaEntrada, box.RutaFicheroProcesado)
                    ' The reply list, the inbox row id and the processed-file path go to
                    ' TratarListaPendientes, whose LogProcess replaces resultadoProceso.
                    resultadoProceso = ExpertisApp.ExecuteTask(Of EMCSBandejaEntrada.DataTratarListaPendientes, LogProcess)(AddressOf EMCSBandejaEntrada.TratarListaPendientes, dataTratar)
                End If

                GetMensajesPendientes = resultadoProceso
            End If
        End Function

#End Region

#Region "IE118 - Enviar mensaje de recepción de mercancías"
        ' Envía el certificado de recepción de mercancías de un carga EMCS
        ' sobre el Interno.
        Public Function EnvioCertificadoRecepcionMercanciasInterno(ByVal data As DataCertificadoRecepcionMercancias) As LogProcess
            ' Sends an IE118 receipt certificate. The returned LogProcess comes either from
            ' TratarResultadoIE118 or from the error handling in the Catch.
            Dim dataResult As BdgDAAControlEMCS.DataCertificadoRecepcionMercanciasInternoResult
            Dim processResult As LogProcess
            Dim t2 As BusinessProcesses.Task(Of DataCertificadoRecepcionMercancias, BdgDAAControlEMCS.DataCertificadoRecepcionMercanciasInternoResult)
            Dim Enviado As Boolean
            Dim Certificado As X509Certificate2
            t2 = AddressOf BdgDAAControlEMCS.PrepararMensajeCertificadoRecepcionMercanciasInterno
            ' Preparation runs outside the Try, so an exception here goes straight to the caller
            ' and no control row is written.
            dataResult = ExpertisApp.ExecuteTask(Of DataCertificadoRecepcionMercancias, BdgDAAControlEMCS.DataCertificadoRecepcionMercanciasInternoResult)(t2, data)
            Try
                Dim ws As New IE118_CertRecep_Inter.Ie118V1Service
                ws.Url = dataResult.UrlServicio
                Certificado = New EMCSSecurity().GetCertificateX509_2
                If Not Certificado Is Nothing Then ws.ClientCertificates.Add(Certificado)
                ' The same certificate used for the connection is passed to the signing step
                ' together with the prepared IE118 message.
                Dim dataFirma As DataFirmarIE118 = New DataFirmarIE118(dataResult.IE118, Certificado)
                ' FirmarIE118 fills in the Signature of the message object and returns it, so the
                ' signed object is the one sent below.
                dataResult.IE118 = FirmarIE118(dataFirma)
                Enviado = True
                ' respuestaIE104 is passed to the service call next to the message. It is then
                ' handed to TratarResultadoIE118 together with the IE118 reply.
                Dim respuestaIE104 As New IE118_CertRecep_Inter.IE104Tipo
                Dim respuestaIE118 As IE118_CertRecep_Inter.IE118Tipo1 = ws.Ie118V1(dataResult.IE118, respuestaIE104)
                Enviado = False
                ' Actualizamos el estado de la solicitud en la bandeja.
                Dim dataTratar As New BdgDAAControlEMCS.DataTratarResultadoIE118(data.IDDAA, respuestaIE118, respuestaIE104, data, dataResult.RutaFicheroProcesado)
                ' The message identifier from preparation is copied across so the result handling
                ' can match the reply to the sent message.
                dataTratar.MessageIdentifierExpertis = dataResult.MessageIdentifier
                processResult = ExpertisApp.ExecuteTask(Of BdgDAAControlEMCS.DataTratarResultadoIE118, LogProcess)(AddressOf BdgDAAControlEMCS.TratarResultadoIE118, dataTratar)
            Catch ex As Exception
                Dim oError As New ClassErrors
                If Enviado Then oError.MessageError = ExpertisApp.Traslate("Ha ocurrido un error en el sistema de AEAT.") & vbCrLf
                oError.MessageError &= ex.Message
                'Conversión de errores
                If processResult Is Nothing Then processResult = New LogProcess
                ReDim Preserve processResult.Errors(processResult.Errors.Count)
                processResult.Errors(processResult.Errors.Count - 1) = oError
                Dim bdgDAAControlEMCS As New BdgDAAControlEMCS
                Dim tableBDG As DataTable
                ' AddNewForm is expected to supply a table whose first row already exists, because
                ' only Rows(0) is filled in.
                tableBDG = bdgDAAControlEMCS.AddNewForm
                tableBDG.Rows(0)("IDDaaControl") = Guid.NewGuid
                tableBDG.Rows(0)("IDDaa") = data.IDDAA
                tableBDG.Rows(0)("Fichero") = dataResult.RutaFicheroProcesado
                tableBDG.Rows(0)("FicheroProcesado") = dataResult.RutaFicheroProcesado
                tableBDG.Rows(0)("MessageIdentifierExpertis") = dataResult.MessageIdentifier
                ' -1 marks a failure detected locally in this method, as opposed to a code
                ' returned by the service. It is stored with the truncated error text against the
                ' DAA.
                tableBDG.Rows(0)("CodigoError") = -1
                tableBDG.Rows(0)("DescError") = Left(oError.MessageError, LENG_MAX_ERROR)
                bdgDAAControlEMCS.Update(tableBDG)
            End Try
            Return processResult
        End Function

        ''' <summary>
        ''' Fills the XML-signature elements of the IE118 message with values taken from
        ''' EMCSSecurity.GetDataSignature. Nothing is hashed or signed here; every id, algorithm,
        ''' digest and signature value is copied from DataSignature. The same object passed in is
        ''' changed and returned.
        ''' </summary>
        Public Function FirmarIE118(ByVal data As DataFirmarIE118) As IE118_CertRecep_Inter.IE118Tipo

            Dim dataSignature As DataSignature = New EMCSSecurity().GetDataSignature

            ' Añade los elementos de firma al mensaje
            data.ObjetoFirmar.Signature = New IE118_CertRecep_Inter.SignatureType
            data.ObjetoFirmar.Signature.Id = dataSignature.Signature_ID
            data.ObjetoFirmar.Signature.SignedInfo = New IE118_CertRecep_Inter.SignedInfoType
            data.ObjetoFirmar.Signature.SignedInfo.Id = dataSignature.SignedInfo_Id

            data.ObjetoFirmar.Signature.SignedInfo.CanonicalizationMethod = New IE118_CertRecep_Inter.CanonicalizationMethodType
            data.ObjetoFirmar.Signature.SignedInfo.CanonicalizationMethod.Algorithm = dataSignature.SignedInfo_CanonicalizationMethod_Algorithm
            data.ObjetoFirmar.Signature.SignedInfo.SignatureMethod = New IE118_CertRecep_Inter.SignatureMethodType
            data.ObjetoFirmar.Signature.SignedInfo.SignatureMethod.Algorithm = dataSignature.SignedInfo_SignatureMethod_Algorithm
            data.ObjetoFirmar.Signature.SignedInfo.SignatureMethod.HMACOutputLength = dataSignature.SignedInfo_SignatureMethod_HMACOutputLength

            ' ReDim to -1 gives an empty array. The ReDim Preserve to its Length (0) then makes it
            ' one element long, so the new element lands at index 0, which is why Reference(0) is
            ' used afterwards.
            ReDim data.ObjetoFirmar.Signature.SignedInfo.Reference(-1)
            ReDim Preserve data.ObjetoFirmar.Signature.SignedInfo.Reference(data.ObjetoFirmar.Signature.SignedInfo.Reference.Length)
            data.ObjetoFirmar.Signature.SignedInfo.Reference(data.ObjetoFirmar.Signature.SignedInfo.Reference.Length - 1) = New IE118_CertRecep_Inter.ReferenceType
            data.ObjetoFirmar.Signature.SignedInfo.Reference(0).Id = dataSignature.SignedInfo_Reference_ID
            data.ObjetoFirmar.Signature.SignedInfo.Reference(0).Type = dataSignature.SignedInfo_Reference_Type
            data.ObjetoFirmar.Signature.SignedInfo.Reference(0).URI = dataSignature.SignedInfo_Reference_URI

            ' Same empty-then-grow-by-one pattern, leaving a single Transform at index 0.
            ReDim data.ObjetoFirmar.Signature.SignedInfo.Reference(0).Transforms(-1)
            ReDim Preserve data.ObjetoFirmar.Signature.SignedInfo.Reference(0).Transforms(data.ObjetoFirmar.Signature.SignedInfo.Reference(0).Transforms.Length)
            data.ObjetoFirmar.Signature.SignedInfo.Reference(0).Transforms(data.ObjetoFirmar.Signature.SignedInfo.Reference(0).Transforms.Length - 1) = New IE118_CertRecep_Inter.TransformType
            data.ObjetoFirmar.Signature.SignedInfo.Reference(0).Transforms(0).Algorithm = dataSignature.SignedInfo_Reference_Transforms_Algorithm
            ' Items gets one entry: the transform item supplied by DataSignature.
            ReDim data.ObjetoFirmar.Signature.SignedInfo.Reference(0).Transforms(0).Items(-1)
            ReDim Preserve data.ObjetoFirmar.Signature.SignedInfo.Reference(0).Transforms(0).Items(data.ObjetoFirmar.Signature.SignedInfo.Reference(0).Transforms(0).Items.Length)
            data.ObjetoFirmar.Signature.SignedInfo.Reference(0).Transforms(0).Items(data.ObjetoFirmar.Signature.SignedInfo.Reference(0).Transforms(0).Items.Length - 1) = dataSignature.SignedInfo_Reference_Transforms_Item0
            data.ObjetoFirmar.Signature.SignedInfo.Reference(0).DigestMethod = New IE118_CertRecep_Inter.DigestMethodType
            data.ObjetoFirmar.Signature.SignedInfo.Reference(0).DigestMethod.Algorithm = dataSignature.SignedInfo_Reference_DigestMethod_Algorithm
            data.ObjetoFirmar.Signature.SignedInfo.Reference(0).DigestValue = dataSignature.SignedInfo_Reference_DigestValue

            ' Añade SignatureValue al mensaje
            data.ObjetoFirmar.Signature.SignatureValue = New IE118_CertRecep_Inter.SignatureValueType
            data.ObjetoFirmar.Signature.SignatureValue.Id = dataSignature.SignatureValue_ID
            data.ObjetoFirmar.Signature.SignatureValue.Value = dataSignature.SignatureValue_Value

            ' Añade KeyInfo al mensaje
            data.ObjetoFirmar.Signature.KeyInfo = New IE118_CertRecep_Inter.KeyInfoType
            data.ObjetoFirmar.Signature.KeyInfo.Id = dataSignature.KeyInfo_ID
            data.ObjetoFirmar.Signature.KeyInfo.Text = dataSignature.KeyInfo_Text

            ' Añade Object al mensaje
            ReDim data.ObjetoFirmar.Signature.Object(-1)
            ReDim Preserve data.ObjetoFirmar.Signature.Object(data.ObjetoFirmar.Signature.Object.Length)
            data.ObjetoFirmar.Signature.Object(data.ObjetoFirmar.Signature.Object.Length - 1) = New IE118_CertRecep_Inter.ObjectType
            data.ObjetoFirmar.Signature.Object(0).Encoding = dataSignature.ObjectType_Encoding
            data.ObjetoFirmar.Signature.Object(0).Id = dataSignature.ObjectType_ID
            data.ObjetoFirmar.Signature.Object(0).MimeType = dataSignature.ObjectType_MimeType

            ' Añade la cadena XML recibida del mensaje original, como estaba.
            Dim xmlManifest As Xml.XmlDocument = New Xml.XmlDocument
            Dim nodoXMLRaiz As Xml.XmlNode
            ' Passing String.Empty as the namespace URI creates the element with no namespace.
            nodoXMLRaiz = xmlManifest.CreateNode(Xml.XmlNodeType.Element, dataSignature.XMLRaiz_Name, String.Empty)

            Dim nodoXML As Xml.XmlNode
            nodoXML = xmlManifest.CreateNode(Xml.XmlNodeType.Element, dataSignature.XMLData_Name, String.Empty)
            ' InnerText stores the data as a text node, so any markup characters in it are escaped
            ' rather than read as XML.
            nodoXML.InnerText = dataSignature.XMLData_InnerText

            nodoXMLRaiz.AppendChild(nodoXML)

            ' ReDim Preserve to -1 empties Any and drops whatever it held, so the manifest below
            ' becomes its only element.
            ReDim Preserve data.ObjetoFirmar.Signature.Object(0).Any(-1)
            ReDim Preserve data.ObjetoFirmar.Signature.Object(0).Any(data.ObjetoFirmar.Signature.Object(0).Any.Length)
            data.ObjetoFirmar.Signature.Object(0).Any(data.ObjetoFirmar.Signature.Object(0).Any.Length - 1) = nodoXMLRaiz

            ' Returns the same instance that was passed in, now carrying the filled Signature.
            Return data.ObjetoFirmar
        End Function
#End Region

#Region "IE818 - Enviar mensaje de recepción de mercancías Intracomunitario"
        ' Envía el certificado de recepción de mercancías de un carga EMCS
        ' sobre el Intracomunitario.
        Public Function EnvioCertificadoRecepcionMercanciasIntracomunitario(ByVal data As DataCertificadoRecepcionMercancias) As LogProcess
            ' Follows the IE118 flow, but with the intra-community IE818 service, FirmarIE818 for
            ' signing and TratarResultadoIE818 for handling the result.
            Dim dataResult As BdgDAAControlEMCS.DataCertificadoRecepcionMercanciasIntracomunitarioResult
            Dim processResult As LogProcess
            Dim t2 As BusinessProcesses.Task(Of DataCertificadoRecepcionMercancias, BdgDAAControlEMCS.DataCertificadoRecepcionMercanciasIntracomunitarioResult)
            Dim Enviado As Boolean
            Dim Certificado As X509Certificate2
            t2 = AddressOf BdgDAAControlEMCS.PrepararMensajeCertificadoRecepcionMercanciasIntracomunitario
            ' As with IE118, preparation is outside the Try. A failure here reaches the caller
            ' directly and writes no control row.
            dataResult = ExpertisApp.ExecuteTask(Of DataCertificadoRecepcionMercancias, BdgDAAControlEMCS.DataCertificadoRecepcionMercanciasIntracomunitarioResult)(t2, data)
            Try
                Dim ws As New IE818_CertRecep_Intra.Ie818V32Service
                ws.Url = dataResult.UrlServicio
                Certificado = New EMCSSecurity().GetCertificateX509_2
                If Not Certificado Is Nothing Then ws.ClientCertificates.Add(Certificado)
                Dim dataFirma As DataFirmarIE818 = New DataFirmarIE818(dataResult.IE818, Certificado)
                ' The signed IE818 object returned by FirmarIE818 replaces the prepared one before
                ' it is sent.
                dataResult.IE818 = FirmarIE818(dataFirma)
                Enviado = True
                ' respuestaIE704A is passed to Ie818V32 together with the message. It is then
                ' given to TratarResultadoIE818 with the CD818A reply.
                Dim respuestaIE704A As New IE818_CertRecep_Intra.CD704AType
                Dim respuestaIE818 As IE818_CertRecep_Intra.CD818AType1 = ws.Ie818V32(dataResult.IE818, respuestaIE704A)
                Enviado = False
                ' Actualizamos el estado de la solicitud en la bandeja.
                Dim dataTratar As New BdgDAAControlEMCS.DataTratarResultadoIE818(data.IDDAA, respuestaIE818, respuestaIE704A, data, dataResult.RutaFicheroProcesado)
                dataTratar.MessageIdentifierExpertis = dataResult.MessageIdentifier
                processResult = ExpertisApp.ExecuteTask(Of BdgDAAControlEMCS.DataTratarResultadoIE818, LogProcess)(AddressOf BdgDAAControlEMCS.TratarResultadoIE818, dataTratar)
            Catch ex As Exception
                Dim oError As New ClassErrors
                ' The AEAT prefix is added only when the failure happened during the Ie818V32
                ' call, while Enviado is True.
                If Enviado Then oError.MessageError = ExpertisApp.Traslate("Ha ocurrido un error en el sistema de AEAT.") & vbCrLf
                oError.MessageError &= ex.Message
                'Conversión de errores
                If processResult Is Nothing Then processResult = New LogProcess
                ReDim Preserve processResult.Errors(processResult.Errors.Count)
                processResult.Errors(processResult.Errors.Count - 1) = oError
                Dim bdgDAAControlEMCS As New BdgDAAControlEMCS
                Dim tableBDG As DataTable
                ' As in the IE118 path, a control row with CodigoError -1 records the failure, the
                ' file path and the message identifier against the DAA.
                tableBDG = bdgDAAControlEMCS.AddNewForm
                tableBDG.Rows(0)("IDDaaControl") = Guid.NewGuid
                tableBDG.Rows(0)("IDDaa") = data.IDDAA
                tableBDG.Rows(0)("Fichero") = dataResult.RutaFicheroProcesado
                tableBDG.Rows(0)("FicheroProcesado") = dataResult.RutaFicheroProcesado
                tableBDG.Rows(0)("MessageIdentifierExpertis") = dataResult.MessageIdentifier
                tableBDG.Rows(0)("CodigoError") = -1
                tableBDG.Rows(0)("DescError") = Left(oError.MessageError, LENG_MAX_ERROR)
                bdgDAAControlEMCS.Update(tableBDG)
            End Try
            ' The result comes from TratarResultadoIE818 on success, or is the error-only
            ' LogProcess created in the Catch.
            Return processResult
        End Function
#End Region

    End Class
End Namespace
