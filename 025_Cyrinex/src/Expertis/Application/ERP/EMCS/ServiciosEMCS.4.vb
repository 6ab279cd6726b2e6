' Calls the AEAT EMCS web services. Two request methods fetch IE803Rc and IE813Rc replies for an
' inbox entry. Two send methods prepare a DAA through ExecuteTask, sign it and transmit it as
' IE115 or IE815. Each method sets the service URL, attaches an X509 client certificate when one
' is available, calls the service and passes the reply through ExecuteTask to the matching Tratar
' handler, whose LogProcess is returned. Failures are appended to LogProcess.Errors, and the send
' methods also write an error row to the EMCS control tray. The request methods share the cached
' mCertificado field, while the send methods fetch a certificate on every call.
Imports System.Text

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.EMCS
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.EMCS.BdgDAAControlEMCS
Imports Cyrinex.Expertis.Business.EMCS.BOEMCSReceipt
Imports Cyrinex.Expertis.Engine.UI.ExpertisApp
Imports Cyrinex.Expertis.Business.EMCS.EMCSBandejaEntrada
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.EMCS.IE881Traslado
Imports Cyrinex.Expertis.Incluir.EMCS.IE881Traslado

Namespace Expertis.Application.ERP.EMCS

Partial Public Class ServiciosEMCS

#Region "Firma del AEAT en el lado del cliente"

#End Region

#Region "Apartado 3.1 Solicitud de fichero IE803Rc"

    ''' <summary>
    ''' Requests IE803Rc using data.UrlService and data.EntradaIntraComunitarioDestinatario, then
    ''' hands any reply to TratarResultadoIE803Rc together with data.IDBandejaEntrada. When the URL
    ''' is empty, the service is not contacted and the returned LogProcess holds one error tagged
    ''' IE803Rc.
    ''' </summary>
    Public Function SolicitarFicheroAEAT_IE803Rc( _
        ByVal data As DataRecogidaCambioDestDAAsResult) As LogProcess

        Dim result As LogProcess
        Dim CD803AType As Business.EMCS.IE803Rc_CambioDestinatario_Intra.CD803AType
        Dim locOldPhase As Boolean
        Try
            ' Length must be positive, so an empty URL takes the Else branch instead of calling
            ' the service.
            If Length(data.UrlService) > 0 Then
                Dim service As New Business.EMCS.IE803Rc_CambioDestinatario_Intra.Ie803RcV32Service
                service.Url = data.UrlService

                'Se obtiene el certificado X509
                If (mCertificado Is Nothing) Then
                    ' mCertificado is loaded once and kept in the instance, so later IE803Rc and
                    ' IE813Rc requests reuse it without reading the certificate again.
                    Dim EMCSSecurity As New EMCSSecurity
                    mCertificado = EMCSSecurity.GetCertificateX509_2()
                End If

                Dim cert As System.Security.Cryptography.X509Certificates.X509Certificate2 = mCertificado
                'Se asocia el certificado a la llamada al Servicio
                If cert IsNot Nothing Then
                    ' When no certificate is available the request is still sent, only without a
                    ' client certificate.
                    service.ClientCertificates.Add(cert)
                End If

                ' locOldPhase is True only while the remote call runs. The catch uses it to prefix
                ' the AEAT message, so errors raised earlier, for example while loading the
                ' certificate, report only ex.Message.
                locOldPhase = True
                CD803AType = service.Ie803RcV32(data.EntradaIntraComunitarioDestinatario)
                locOldPhase = False

            Else
                Dim errElement As New ClassErrors
                errElement.MessageError = Traslate("No se ha especificado la URL del servicio")
                errElement.Elements = "IE803Rc"
                If result Is Nothing Then result = New LogProcess
                ' Grows Errors by one slot and fills the last one. With Count 0 the array gets
                ' upper bound 0, so the error lands at index 0. With Count 2 it lands at index 2.
                ReDim Preserve result.Errors(result.Errors.Count)
                result.Errors(result.Errors.Count - 1) = errElement
            End If

        Catch ex As Exception
            Dim errElement As New ClassErrors
            If locOldPhase Then
                errElement.MessageError = Traslate("Ha ocurrido un error en el sistema de AEAT.") & vbCrLf
            End If
            ' Appended with &= so that, after a failed remote call, the AEAT prefix line comes
            ' first and the exception text follows on the next line.
            errElement.MessageError &= ex.Message
            errElement.Elements = "IE803Rc"
            If result Is Nothing Then result = New LogProcess
            ReDim Preserve result.Errors(result.Errors.Count)
            result.Errors(result.Errors.Count - 1) = errElement
        End Try

        'Actualización del estado Pendientes y Borrados
        If CD803AType IsNot Nothing Then
            ' Only a non-Nothing reply is processed. The handler's LogProcess replaces result, and
            ' on this path result holds no earlier errors because the call completed.
            Dim dataTratar As New DataTratarResultadoIE803Rc( _
                data.IDBandejaEntrada, _
                CD803AType)
            result = ExecuteTask(Of DataTratarResultadoIE803Rc, _
                                    LogProcess)(AddressOf TratarResultadoIE803Rc, _
                                    dataTratar)
        End If
        ' result is Nothing when no error was recorded and the service returned no reply object.
        Return result
    End Function

#End Region

#Region "Apartado 2.2 Solicitud de fichero IE813Rc"

    ''' <summary>
    ''' Follows the same steps as SolicitarFicheroAEAT_IE803Rc, including the shared cached
    ''' certificate, but calls the IE813Rc service with data.EntradaIntraComunitarioLugar and tags
    ''' its errors as IE813Rc.
    ''' </summary>
    Public Function SolicitarFicheroAEAT_IE813Rc( _
        ByVal data As DataRecogidaCambioDestDAAsResult) As LogProcess


        Dim result As LogProcess
        Dim CD813AType As Business.EMCS.IE813Rc_CambioLugarEntrega_Intra.CD813AType
        Dim locOldPhase As Boolean
        Try
            If Length(data.UrlService) > 0 Then
                Dim service As New Business.EMCS.IE813Rc_CambioLugarEntrega_Intra.Ie813RcV32Service
                service.Url = data.UrlService

                'Se obtiene el certificado X509
                If (mCertificado Is Nothing) Then
                    Dim EMCSSecurity As New EMCSSecurity
                    mCertificado = EMCSSecurity.GetCertificateX509_2()
                End If

                Dim cert As System.Security.Cryptography.X509Certificates.X509Certificate2 = mCertificado
                'Se asocia el certificado a la llamada al Servicio
                If cert IsNot Nothing Then
                    service.ClientCertificates.Add(cert)
                End If

                ' As in the IE803Rc request, the flag brackets only the remote call so the catch
                ' can tell AEAT-side failures from local ones.
                locOldPhase = True
                CD813AType = service.Ie813RcV32(data.EntradaIntraComunitarioLugar)
                locOldPhase = False

            Else
                Dim errElement As New ClassErrors
                errElement.MessageError = Traslate("No se ha especificado la URL del servicio")
                errElement.Elements = "IE813Rc"
                If result Is Nothing Then result = New LogProcess
                ReDim Preserve result.Errors(result.Errors.Count)
                result.Errors(result.Errors.Count - 1) = errElement
            End If

        Catch ex As Exception
            Dim errElement As New ClassErrors
            If locOldPhase Then
                errElement.MessageError = Traslate("Ha ocurrido un error en el sistema de AEAT.") & vbCrLf
            End If
            errElement.MessageError &= ex.Message
            errElement.Elements = "IE813Rc"
            If result Is Nothing Then result = New LogProcess
            ReDim Preserve result.Errors(result.Errors.Count)
            result.Errors(result.Errors.Count - 1) = errElement
        End Try

        'Actualización del estado Pendientes y Borrados
        If CD813AType IsNot Nothing Then
            Dim dataTratar As New DataTratarResultadoIE813Rc( _
                data.IDBandejaEntrada, _
                CD813AType)
            ' The reply is paired with the inbox entry id so TratarResultadoIE813Rc can update
            ' that entry. Its LogProcess becomes the result.
            result = ExecuteTask(Of DataTratarResultadoIE813Rc, _
                                    LogProcess)(AddressOf TratarResultadoIE813Rc, _
                                    dataTratar)
        End If
        Return result

    End Function

#End Region

#Region "Envío de DAAs"


    ''' <summary>
    ''' Sends an internal DAA as IE115. PrepararMensajeDAAInterno runs before the Try, so its
    ''' failures reach the caller. It supplies the URL, the message, the file path and the message
    ''' identifier, which the rest of the method signs, sends and records.
    ''' </summary>
    Public Function EnvioDAAInterno(ByVal IDDAA As Guid, ByVal NDaa As String) As LogProcess
        Dim data As New DataEnviosDAA(IDDAA, NDaa)
        Dim dataEnvio As DataDAAInternoResult = ExecuteTask(Of DataEnviosDAA, DataDAAInternoResult)(AddressOf PrepararMensajeDAAInterno, data)
        Dim result As LogProcess
        Dim locOldPhase As Boolean

        Try
            Dim service As New Business.EMCS.IE115_DAA_Inter.Ie115V1Service
            service.Url = dataEnvio.UrlServicio

            'Se obtiene el certificado X509
            Dim EMCSSecurity As New EMCSSecurity
            ' Unlike the request methods, the certificate is read on every call and not stored in
            ' mCertificado. The same value, possibly Nothing, goes both to the service and to the
            ' signer.
            Dim cert As System.Security.Cryptography.X509Certificates.X509Certificate2 = EMCSSecurity.GetCertificateX509_2

            'Se asocia el certificado a la llamada al Servicio
            If cert IsNot Nothing Then
                service.ClientCertificates.Add(cert)
            End If
            Dim dataFirmar As New DataFirmarIE115(dataEnvio.IE115, cert)
            'Se firma el mensaje
            dataEnvio.IE115 = FirmarIE115(dataFirmar)

            'LLamada al servicio al que se le pasa el mensaje a enviar IE115.
            'Se obtiene respuesta con los datos del mensaje recibido que se envia.
            locOldPhase = True
            ' IE104Tipo is created beforehand and passed to the call, and afterwards it goes to
            ' the handler as the service response. The IE101 reply is the return value.
            Dim IE104Tipo As New Business.EMCS.IE115_DAA_Inter.IE104Tipo
            Dim IE101Tipo As Business.EMCS.IE115_DAA_Inter.IE101Tipo
            IE101Tipo = service.Ie115V1(dataEnvio.IE115, IE104Tipo)
            locOldPhase = False

            'Se trata la respuesta de la comunicación con el servicio
            'Se pasa como parámetros:
            '    - Identificador de DAA
            '    - Número de DAA
            '    - Tipo IE101(ficheroProcesado) que devuelve el Servicio web
            '    - Tipo IE104(respuesta del Servicio web)
            '    - Ruta del mensaje enviado
            Dim dataTratar As New DataTratarResultadoIE115(IDDAA, NDaa, IE101Tipo, IE104Tipo, dataEnvio.RutaFicheroProcesado)
            ' Carries the identifier generated during preparation so the handler can link the
            ' reply to the message that was sent.
            dataTratar.MessageIdentifierExpertis = dataEnvio.MessageIdentifier
            result = ExecuteTask(Of DataTratarResultadoIE115, LogProcess)(AddressOf TratarResultadoIE115, dataTratar)
        Catch ex As Exception

            'Error que se ha producido al usar el servicio web
            Dim errElement As New ClassErrors
            ' Only exceptions raised during the remote call get the AEAT prefix. Certificate or
            ' signing errors show just their own text.
            If locOldPhase Then
                errElement.MessageError = Traslate("Ha ocurrido un error en el sistema de AEAT.") & vbCrLf
            End If
            errElement.MessageError &= ex.Message

            'Se incluye el error en el LogProcess 
            If result Is Nothing Then result = New LogProcess
            ReDim Preserve result.Errors(result.Errors.Count)
            result.Errors(result.Errors.Count - 1) = errElement

            'Se actualizan los datos de la Bandeja de Control EMCS
            Dim BdgControl As New BdgDAAControlEMCS
            ' AddNewForm supplies a table whose first row becomes the control record: a new
            ' IDDaaControl, the DAA id, the sent file path in both Fichero and FicheroProcesado,
            ' and the message identifier.
            Dim dtIDT As DataTable = BdgControl.AddNewForm
            dtIDT.Rows(0)("IDDaaControl") = Guid.NewGuid
            dtIDT.Rows(0)("IDDaa") = IDDAA
            dtIDT.Rows(0)("Fichero") = dataEnvio.RutaFicheroProcesado
            dtIDT.Rows(0)("FicheroProcesado") = dataEnvio.RutaFicheroProcesado
            dtIDT.Rows(0)("MessageIdentifierExpertis") = dataEnvio.MessageIdentifier
            ' CodigoError -1 marks the record as a failed send rather than a processed AEAT reply.
            dtIDT.Rows(0)("CodigoError") = -1
            dtIDT.Rows(0)("DescError") = Left(errElement.MessageError, LENG_MAX_ERROR)
            ' Persisting the row means a failed send leaves a trace in the control tray in
            ' addition to the error returned in result.
            BdgControl.Update(dtIDT)

        End Try
        Return result
    End Function

    ''' <summary>
    ''' Sends an intra-community DAA as IE815 with the same flow as EnvioDAAInterno: prepare, sign
    ''' with FirmarIE815, call the service, and hand IE801 and IE704 to TratarResultadoIE815. Its
    ''' catch records errors the same way.
    ''' </summary>
    Public Function EnvioDAAIntracomunitario(ByVal IDDAA As Guid, ByVal NDaa As String) As LogProcess

        Dim data As New DataEnviosDAA(IDDAA, NDaa)
        Dim dataEnvio As DataDAAIntracomunitarioResult = ExecuteTask(Of DataEnviosDAA, DataDAAIntracomunitarioResult)(AddressOf PrepararMensajeDAAIntracomunitario, data)
        Dim result As LogProcess

        Try
            Dim service As New Business.EMCS.IE815_DAA_Intra.Ie815V32Service
            service.Url = dataEnvio.UrlServicio

            'Se obtiene el certificado X509
            Dim EMCSSecurity As New EMCSSecurity
            Dim cert As System.Security.Cryptography.X509Certificates.X509Certificate2 = EMCSSecurity.GetCertificateX509_2

            'Se asocia el certificado a la llamada al Servicio
            If cert IsNot Nothing Then
                service.ClientCertificates.Add(cert)
            End If
            Dim dataFirmar As New DataFirmarIE815(dataEnvio.IE815, cert)
            'Se firma el mensaje
            dataEnvio.IE815 = FirmarIE815(dataFirmar)

            'LLamada al servicio al que se le pasa el mensaje a enviar IE815.
            'Se obtiene respuesta con los datos del mensaje recibido que se envia.
            Dim IE704Tipo As New Business.EMCS.IE815_DAA_Intra.CD704AType
            Dim IE801Tipo As Business.EMCS.IE815_DAA_Intra.CD801AType
            ' The IE801 reply is the return value. IE704Tipo, created before the call, is passed
            ' with the signed message and then handed on as the service response.
            IE801Tipo = service.Ie815V32(dataEnvio.IE815, IE704Tipo)

            'Se trata la respuesta de la comunicación con el servicio
            'Se pasa como parámetros:
            '    - Identificador de DAA
            '    - Número de DAA
            '    - Tipo IE801(ficheroProcesado) que devuelve el Servicio web
            '    - Tipo IE704(respuesta del Servicio web)
            '    - Ruta del mensaje enviado
            Dim dataTratar As New DataTratarResultadoIE815(IDDAA, NDaa, IE801Tipo, IE704Tipo, dataEnvio.RutaFicheroProcesado)
            dataTratar.MessageIdentifierExpertis = dataEnvio.MessageIdentifier
            result = ExecuteTask(Of DataTratarResultadoIE815, LogProcess)(AddressOf TratarResultadoIE815, dataTratar)
        Catch ex As Exception

            'Error que se ha producido al usar el servicio web
            Dim errElement As New ClassErrors
            ' With no phase flag, every exception inside the Try carries the AEAT prefix,
            ' including ones raised while fetching the certificate or signing.
            errElement.MessageError = Traslate("Ha ocurrido un error en el sistema de AEAT.") & vbCrLf
            errElement.MessageError &= ex.Message

            'Se incluye el error en el LogProcess 
            If result Is Nothing Then result = New LogProcess
            ReDim Preserve result.Errors(result.Errors.Count)
            result.Errors(result.Errors.Count - 1) = errElement

            'Se actualizan los datos de la Bandeja de Control EMCS
            Dim BdgControl As New BdgDAAControlEMCS
            Dim dtIDT As DataTable = BdgControl.AddNewForm
            dtIDT.Rows(0)("IDDaaControl") = Guid.NewGuid
            dtIDT.Rows(0)("IDDaa") = IDDAA
            dtIDT.Rows(0)("Fichero") = dataEnvio.RutaFicheroProcesado
            dtIDT.Rows(0)("FicheroProcesado") = dataEnvio.RutaFicheroProcesado
            dtIDT.Rows(0)("MessageIdentifierExpertis") = dataEnvio.MessageIdentifier
            dtIDT.Rows(0)("CodigoError") = -1
            ' Left truncates the text to LENG_MAX_ERROR characters. A message ten characters
            ' longer than that keeps only its first LENG_MAX_ERROR characters, and shorter
            ' messages are stored whole.
            dtIDT.Rows(0)("DescError") = Left(errElement.MessageError, LENG_MAX_ERROR)
            BdgControl.Update(dtIDT)

        End Try
        Return result

    End Function

    ''' <summary>
    ''' Copies the values of a DataSignature obtained from EMCSSecurity into a new Signature on
    ''' data.ObjetoFirmar and returns that same object. No value is computed here; every id,
    ''' algorithm, digest and signature value comes from DataSignature.
    ''' </summary>
    Public Function FirmarIE115(ByVal data As DataFirmarIE115) As Business.EMCS.IE115_DAA_Inter.IE115Tipo
        'La firma del IE115 por el cliente es opcional
        'Creación del objeto firma
        Dim dataSignatureTemp As DataSignature = New EMCSSecurity().GetDataSignature
        'Cast de los datos para el tipo  WS-Requester
        data.ObjetoFirmar.Signature = New Business.EMCS.IE115_DAA_Inter.SignatureType
        data.ObjetoFirmar.Signature.Id = dataSignatureTemp.Signature_ID
        data.ObjetoFirmar.Signature.SignedInfo = New Business.EMCS.IE115_DAA_Inter.SignedInfoType
        data.ObjetoFirmar.Signature.SignedInfo.Id = dataSignatureTemp.SignedInfo_Id
        data.ObjetoFirmar.Signature.SignedInfo.CanonicalizationMethod = New Business.EMCS.IE115_DAA_Inter.CanonicalizationMethodType
        data.ObjetoFirmar.Signature.SignedInfo.CanonicalizationMethod.Algorithm = dataSignatureTemp.SignedInfo_CanonicalizationMethod_Algorithm
        data.ObjetoFirmar.Signature.SignedInfo.SignatureMethod = New Business.EMCS.IE115_DAA_Inter.SignatureMethodType
        data.ObjetoFirmar.Signature.SignedInfo.SignatureMethod.Algorithm = dataSignatureTemp.SignedInfo_SignatureMethod_Algorithm
        data.ObjetoFirmar.Signature.SignedInfo.SignatureMethod.HMACOutputLength = dataSignatureTemp.SignedInfo_SignatureMethod_HMACOutputLength
        ' Each list (Reference, Transforms, Items, Object, Any) is built the same way: reset to an
        ' empty array with ReDim (-1), grown by one with ReDim Preserve, and filled at the last
        ' index, so each ends with exactly one element.
        ReDim data.ObjetoFirmar.Signature.SignedInfo.Reference(-1)
        Dim references() As Business.EMCS.IE115_DAA_Inter.ReferenceType = data.ObjetoFirmar.Signature.SignedInfo.Reference
        Dim reference As New Business.EMCS.IE115_DAA_Inter.ReferenceType
        ' references.Length is 0 here, so this becomes ReDim Preserve references(0), which gives
        ' one slot. Length - 1 then addresses index 0.
        ReDim Preserve references(references.Length)
        references(references.Length - 1) = reference
        ' The local array is a new array after ReDim Preserve, so it must be assigned back to
        ' SignedInfo.Reference to take effect.
        data.ObjetoFirmar.Signature.SignedInfo.Reference = references
        reference.Id = dataSignatureTemp.SignedInfo_Reference_ID
        reference.Type = dataSignatureTemp.SignedInfo_Reference_Type
        reference.URI = dataSignatureTemp.SignedInfo_Reference_URI
        ReDim reference.Transforms(-1)
        Dim transforms() As Business.EMCS.IE115_DAA_Inter.TransformType = reference.Transforms
        Dim transform As New Business.EMCS.IE115_DAA_Inter.TransformType
        ReDim Preserve transforms(transforms.Length)
        transforms(transforms.Length - 1) = transform
        reference.Transforms = transforms
        transform.Algorithm = dataSignatureTemp.SignedInfo_Reference_Transforms_Algorithm
        ReDim transform.Items(-1)
        Dim items() As Object = transform.Items
        ReDim Preserve items(items.Length)
        ' The single transform carries one item taken from SignedInfo_Reference_Transforms_Item0.
        items(items.Length - 1) = dataSignatureTemp.SignedInfo_Reference_Transforms_Item0
        transform.Items = items
        reference.DigestMethod = New Business.EMCS.IE115_DAA_Inter.DigestMethodType
        reference.DigestMethod.Algorithm = dataSignatureTemp.SignedInfo_Reference_DigestMethod_Algorithm
        reference.DigestValue = dataSignatureTemp.SignedInfo_Reference_DigestValue
        data.ObjetoFirmar.Signature.SignatureValue = New Business.EMCS.IE115_DAA_Inter.SignatureValueType
        data.ObjetoFirmar.Signature.SignatureValue.Id = dataSignatureTemp.SignatureValue_ID
        data.ObjetoFirmar.Signature.SignatureValue.Value = dataSignatureTemp.SignatureValue_Value
        data.ObjetoFirmar.Signature.KeyInfo = New Business.EMCS.IE115_DAA_Inter.KeyInfoType
        data.ObjetoFirmar.Signature.KeyInfo.Id = dataSignatureTemp.KeyInfo_ID
        data.ObjetoFirmar.Signature.KeyInfo.Text = dataSignatureTemp.KeyInfo_Text
        ReDim data.ObjetoFirmar.Signature.Object(-1)
        Dim signatureObjects() As Business.EMCS.IE115_DAA_Inter.ObjectType = data.ObjetoFirmar.Signature.Object
        Dim signatureObject As New Business.EMCS.IE115_DAA_Inter.ObjectType
        ReDim Preserve signatureObjects(signatureObjects.Length)
        signatureObjects(signatureObjects.Length - 1) = signatureObject
        data.ObjetoFirmar.Signature.Object = signatureObjects
        signatureObject.Encoding = dataSignatureTemp.ObjectType_Encoding
        signatureObject.Id = dataSignatureTemp.ObjectType_ID
        signatureObject.MimeType = dataSignatureTemp.ObjectType_MimeType

        'Construcción manual de un nodo XML
        'Nodo que tendrá como padre a Data
        Dim xdoc As New Xml.XmlDocument()
        ' The Object content is a hand-built XmlNode: a root element named XMLRaiz_Name with one
        ' child named XMLData_Name holding XMLData_InnerText. Both are created with an empty
        ' namespace.
        Dim XMLRaiz As Xml.XmlNode = xdoc.CreateNode(Xml.XmlNodeType.Element, dataSignatureTemp.XMLRaiz_Name, String.Empty)
        'Creamos el nodo Data
        Dim XMLData As Xml.XmlNode = xdoc.CreateNode(Xml.XmlNodeType.Element, dataSignatureTemp.XMLData_Name, String.Empty)
        XMLData.InnerText = dataSignatureTemp.XMLData_InnerText
        'Asociamos el nodo data al nodo Padre
        XMLRaiz.AppendChild(XMLData)

        'Añadimos el nodo al último Object
        ReDim Preserve signatureObject.Any(-1)
        ' Any was just reset to empty, so growing it by one leaves XMLRaiz as its only element, at
        ' index 0.
        ReDim Preserve signatureObject.Any(signatureObject.Any.Length)
        signatureObject.Any(signatureObject.Any.Length - 1) = XMLRaiz
        ' The caller stores this object back into dataEnvio.IE115 before passing it to the
        ' service.
        Return data.ObjetoFirmar
    End Function

#End Region

End Class

End Namespace
