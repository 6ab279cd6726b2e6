' Builds XML-signature objects for IE818 messages and fetches receipt certificates and DAA
' documents from AEAT web services for inbox entries. FirmarIE818 fills the Signature of the
' object it is given with fixed values from EMCSSecurity.GetDataSignature and returns that same
' object. RecogerCertificadosRecepcion and RecogerDAAs ask EMCSBandejaEntrada for the pending
' entries, pass each one to the matching SolicitarFicheroAEAT_* method and merge only their errors
' into one LogProcess. Each SolicitarFicheroAEAT_* method calls a SOAP proxy using the client
' certificate cached in mCertificado, then hands a non-null response to an EMCSBandejaEntrada
' result task.
Imports System.Security.Cryptography
Imports Cyrinex.Expertis.Business.EMCS
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports System.Xml
Imports Cyrinex.Expertis.Application.ERP.EMCS.AEAT
Imports System.Security.Cryptography.X509Certificates

Namespace Expertis.Application.ERP.EMCS
Partial Public Class ServiciosEMCS

#Region "IE818"
    ''' <summary>
    ''' Writes the signature into data.ObjetoFirmar in place and returns that same object, not a
    ''' copy. Every element comes from one DataSignature read, so the signature does not depend on
    ''' the message content.
    ''' </summary>
    Public Function FirmarIE818(ByVal data As DataFirmarIE818) As Cyrinex.Expertis.Business.EMCS.IE818_CertRecep_Intra.CD818AType

        ' One DataSignature supplies every id, algorithm and value used below, so all of them stay
        ' consistent within a single signature.
        Dim sec As DataSignature = New EMCSSecurity().GetDataSignature()

        data.ObjetoFirmar.Signature = New Cyrinex.Expertis.Business.EMCS.IE818_CertRecep_Intra.SignatureType
        data.ObjetoFirmar.Signature.Id = sec.Signature_ID

        data.ObjetoFirmar.Signature.SignedInfo = New Cyrinex.Expertis.Business.EMCS.IE818_CertRecep_Intra.SignedInfoType()
        data.ObjetoFirmar.Signature.SignedInfo.Id = sec.SignedInfo_Id

        data.ObjetoFirmar.Signature.SignedInfo.CanonicalizationMethod = New Cyrinex.Expertis.Business.EMCS.IE818_CertRecep_Intra.CanonicalizationMethodType()
        data.ObjetoFirmar.Signature.SignedInfo.CanonicalizationMethod.Algorithm = sec.SignedInfo_CanonicalizationMethod_Algorithm

        data.ObjetoFirmar.Signature.SignedInfo.SignatureMethod = New Cyrinex.Expertis.Business.EMCS.IE818_CertRecep_Intra.SignatureMethodType()
        data.ObjetoFirmar.Signature.SignedInfo.SignatureMethod.Algorithm = sec.SignedInfo_SignatureMethod_Algorithm
        data.ObjetoFirmar.Signature.SignedInfo.SignatureMethod.HMACOutputLength = sec.SignedInfo_SignatureMethod_HMACOutputLength

        ' Each list below (Reference, Transforms, Items, Object, Any) is built the same way: an
        ' empty array is grown by one slot and the new element goes in the last slot. For example,
        ' Refs starts with length 0, ReDim Preserve Refs(0) gives it length 1, and Refs(0) = R, so
        ' each list ends up with exactly one entry.
        data.ObjetoFirmar.Signature.SignedInfo.Reference = New Cyrinex.Expertis.Business.EMCS.IE818_CertRecep_Intra.ReferenceType(-1) {}
        Dim Refs() As Cyrinex.Expertis.Business.EMCS.IE818_CertRecep_Intra.ReferenceType
        Refs = data.ObjetoFirmar.Signature.SignedInfo.Reference
        Dim R As New Cyrinex.Expertis.Business.EMCS.IE818_CertRecep_Intra.ReferenceType
        ReDim Preserve Refs(Refs.Length)
        Refs(Refs.Length - 1) = R
        ' The grown array is assigned back because ReDim Preserve gives the local variable a new
        ' array, and the property still holds the old empty one.
        data.ObjetoFirmar.Signature.SignedInfo.Reference = Refs
        R.Id = sec.SignedInfo_Reference_ID
        R.Type = sec.SignedInfo_Reference_Type
        R.URI = sec.SignedInfo_Reference_URI
        R.Transforms = New Cyrinex.Expertis.Business.EMCS.IE818_CertRecep_Intra.TransformType(-1) {}
        Dim Trans() As Cyrinex.Expertis.Business.EMCS.IE818_CertRecep_Intra.TransformType
        Trans = R.Transforms
        Dim RT As New Cyrinex.Expertis.Business.EMCS.IE818_CertRecep_Intra.TransformType
        ReDim Preserve Trans(Trans.Length)
        Trans(Trans.Length - 1) = RT
        R.Transforms = Trans
        RT.Algorithm = sec.SignedInfo_Reference_Transforms_Algorithm
        ' The transform's Items array is typed as Object, so it holds
        ' sec.SignedInfo_Reference_Transforms_Item0 exactly as returned.
        RT.Items = New Object(-1) {}
        Dim Items() As Object
        Items = RT.Items
        ReDim Preserve Items(Items.Length)
        Items(Items.Length - 1) = sec.SignedInfo_Reference_Transforms_Item0
        RT.Items = Items

        R.DigestMethod = New Cyrinex.Expertis.Business.EMCS.IE818_CertRecep_Intra.DigestMethodType()
        R.DigestMethod.Algorithm = sec.SignedInfo_Reference_DigestMethod_Algorithm
        ' The digest comes from DataSignature and is not computed from data.ObjetoFirmar.
        R.DigestValue = sec.SignedInfo_Reference_DigestValue

        data.ObjetoFirmar.Signature.SignatureValue = New Cyrinex.Expertis.Business.EMCS.IE818_CertRecep_Intra.SignatureValueType()
        data.ObjetoFirmar.Signature.SignatureValue.Id = sec.SignatureValue_ID
        data.ObjetoFirmar.Signature.SignatureValue.Value = sec.SignatureValue_Value

        data.ObjetoFirmar.Signature.KeyInfo = New Cyrinex.Expertis.Business.EMCS.IE818_CertRecep_Intra.KeyInfoType()
        data.ObjetoFirmar.Signature.KeyInfo.Id = sec.KeyInfo_ID
        data.ObjetoFirmar.Signature.KeyInfo.Text = sec.KeyInfo_Text

        data.ObjetoFirmar.Signature.[Object] = New Cyrinex.Expertis.Business.EMCS.IE818_CertRecep_Intra.ObjectType(-1) {}
        Dim Objs() As Cyrinex.Expertis.Business.EMCS.IE818_CertRecep_Intra.ObjectType
        Objs = data.ObjetoFirmar.Signature.[Object]
        Dim Ob As New Cyrinex.Expertis.Business.EMCS.IE818_CertRecep_Intra.ObjectType
        ReDim Preserve Objs(Objs.Length)
        Objs(Objs.Length - 1) = Ob
        data.ObjetoFirmar.Signature.[Object] = Objs
        Ob.Encoding = sec.ObjectType_Encoding
        Ob.Id = sec.ObjectType_ID
        Ob.MimeType = sec.ObjectType_MimeType

        ' The root node is created by this XmlDocument but never appended to it. It travels as a
        ' detached element inside the signature Object.
        Dim xml As New XmlDocument()
        Dim xmlNRaiz As XmlNode = xml.CreateNode(XmlNodeType.Element, sec.XMLRaiz_Name, String.Empty)

        ' The data element is the root's only child, with text sec.XMLData_InnerText.
        Dim xmlNData As XmlNode = xml.CreateNode(XmlNodeType.Element, sec.XMLData_Name, String.Empty)
        xmlNData.InnerText = sec.XMLData_InnerText
        xmlNRaiz.AppendChild(xmlNData)

        ' Resetting Any to an empty array first means the next line always leaves exactly one
        ' element: the root node.
        ReDim Preserve Ob.Any(-1)
        ReDim Preserve Ob.Any(Ob.Any.Length)
        Ob.Any(Ob.Any.Length - 1) = xmlNRaiz

        Return data.ObjetoFirmar

    End Function

    ''' <summary>
    ''' Returns Nothing when no entry produced errors. Information from successful logs is dropped,
    ''' and only their Errors are merged.
    ''' </summary>
    Public Function RecogerCertificadosRecepcion(ByVal IDs As List(Of Guid)) As LogProcess
        Dim res As LogProcess
        ' ExecuteTask runs EMCSBandejaEntrada.PrepararRecogidaCertRecep with the given IDs and
        ' returns one request item per entry to collect.
        Dim lRecepciones As List(Of EMCSBandejaEntrada.DataRecogidaCertRecepResult) = ExpertisApp.ExecuteTask(Of List(Of Guid), List(Of EMCSBandejaEntrada.DataRecogidaCertRecepResult))(AddressOf EMCSBandejaEntrada.PrepararRecogidaCertRecep, IDs)
        For Each item As EMCSBandejaEntrada.DataRecogidaCertRecepResult In lRecepciones
            Dim log As LogProcess = Nothing
            ' An internal entry takes precedence: if both entries are set, only the IE118Rc
            ' request is sent. If neither is set, log stays Nothing and the item is skipped.
            If Not item.EntradaInterno Is Nothing Then
                log = SolicitarFicheroAEAT_IE118Rc(item)
            ElseIf Not item.EntradaIntraComunitario Is Nothing Then
                log = SolicitarFicheroAEAT_IE818Rc(item)
            End If

            ' Errors are appended in item order. For example, if the first item returns 2 errors
            ' and the second 1, res.Errors ends with 3 entries in that order.
            If Not log Is Nothing AndAlso Not log.Errors Is Nothing AndAlso log.Errors.Count > 0 Then
                If res Is Nothing Then res = New LogProcess
                For Each locError In log.Errors
                    ReDim Preserve res.Errors(res.Errors.Length)
                    res.Errors(res.Errors.Length - 1) = locError
                Next
            End If
        Next
        Return res
    End Function

    ''' <summary>
    ''' Returns Nothing when the call succeeds but AEAT returns no body. When a body does come back,
    ''' the result is whatever TratarResultadoIE118Rc returns.
    ''' </summary>
    Public Function SolicitarFicheroAEAT_IE118Rc(ByVal data As EMCSBandejaEntrada.DataRecogidaCertRecepResult) As LogProcess
        Dim res As LogProcess
        Dim Conectando As Boolean
        Dim IE1Rs As Cyrinex.Expertis.Business.EMCS.IE118Rc_CertRecep_Inter.IE118Tipo
        Try
            ' Without a service URL no call is attempted, and a translated error tagged IE118Rc is
            ' logged instead.
            If Length(data.UrlService) > 0 Then
                Dim PS As Cyrinex.Expertis.Business.EMCS.IE118Rc_CertRecep_Inter.Ie118RcV1Service = New Cyrinex.Expertis.Business.EMCS.IE118Rc_CertRecep_Inter.Ie118RcV1Service()
                PS.Url = data.UrlService

                ' The certificate is loaded once and kept in mCertificado, so later calls on this
                ' instance reuse it.
                If mCertificado Is Nothing Then
                    mCertificado = New EMCSSecurity().GetCertificateX509_2()
                End If
                Dim x509c As System.Security.Cryptography.X509Certificates.X509Certificate2 = mCertificado
                ' If no certificate could be obtained, the request is still sent without a client
                ' certificate.
                If Not x509c Is Nothing Then
                    PS.ClientCertificates.Add(x509c)
                End If


                ' Conectando is True only while the remote call runs, so the catch block can tell
                ' an AEAT call failure from an earlier one.
                Conectando = True
                IE1Rs = PS.Ie118RcV1(data.EntradaInterno)
                Conectando = False

            Else
                Dim lError As New ClassErrors
                lError.MessageError = ExpertisApp.Traslate("No se ha especificado la URL del servicio")
                lError.Elements = "IE118Rc"
                If res Is Nothing Then res = New LogProcess
                ReDim Preserve res.Errors(res.Errors.Count)
                res.Errors(res.Errors.Count - 1) = lError
            End If
        Catch ex As Exception
            Dim lError As New ClassErrors()
            ' The AEAT prefix is added only for failures during the web-service call. An exception
            ' from loading the certificate, for example, logs just ex.Message.
            If Conectando Then lError.MessageError = ExpertisApp.Traslate("Ha ocurrido un error en el sistema de AEAT.") & ControlChars.CrLf
            lError.MessageError &= ex.Message
            lError.Elements = "IE118Rc"
            If res Is Nothing Then res = New LogProcess
            ReDim Preserve res.Errors(res.Errors.Count)
            res.Errors(res.Errors.Count - 1) = lError
        End Try

        ' IE1Rs is only non-null when the call succeeded, and then res is still Nothing, so
        ' replacing res with the task result discards no logged error.
        If Not IE1Rs Is Nothing Then
            ' The inbox ID links the AEAT response back to the entry it was requested for.
            Dim dataTratarResultado As New EMCSBandejaEntrada.DataTratarResultadoIE118Rc(data.IDBandejaEntrada, IE1Rs)
            res = ExpertisApp.ExecuteTask(Of EMCSBandejaEntrada.DataTratarResultadoIE118Rc, LogProcess)(AddressOf EMCSBandejaEntrada.TratarResultadoIE118Rc, dataTratarResultado)
        End If
        Return res
    End Function

    ''' <summary>
    ''' Follows the same steps as SolicitarFicheroAEAT_IE118Rc, but uses the version 3.2 IE818Rc
    ''' service with the entry's intra-community request.
    ''' </summary>
    Public Function SolicitarFicheroAEAT_IE818Rc(ByVal data As EMCSBandejaEntrada.DataRecogidaCertRecepResult) As LogProcess
        Dim res As LogProcess
        Dim Conectando As Boolean
        Dim CD818A As Cyrinex.Expertis.Business.EMCS.IE818Rc_CertRecep_Intra.CD818AType
        Try
            If Length(data.UrlService) > 0 Then
                Dim PS As Cyrinex.Expertis.Business.EMCS.IE818Rc_CertRecep_Intra.Ie818RcV32Service = New Cyrinex.Expertis.Business.EMCS.IE818Rc_CertRecep_Intra.Ie818RcV32Service()
                PS.Url = data.UrlService

                ' Shares the cached mCertificado with the other request methods, so whichever call
                ' runs first loads it for all of them.
                If mCertificado Is Nothing Then
                    mCertificado = New EMCSSecurity().GetCertificateX509_2()
                End If
                Dim x509c As System.Security.Cryptography.X509Certificates.X509Certificate2 = mCertificado
                If Not x509c Is Nothing Then
                    PS.ClientCertificates.Add(x509c)
                End If


                ' The flag brackets only the remote call. An exception thrown before it leaves the
                ' AEAT prefix off the message.
                Conectando = True
                CD818A = PS.Ie818RcV32(data.EntradaIntraComunitario)
                Conectando = False

            Else
                Dim lError As New ClassErrors
                lError.MessageError = ExpertisApp.Traslate("No se ha especificado la URL del servicio")
                lError.Elements = "IE818Rc"
                If res Is Nothing Then res = New LogProcess
                ReDim Preserve res.Errors(res.Errors.Count)
                res.Errors(res.Errors.Count - 1) = lError
            End If
        Catch ex As Exception
            Dim lError As New ClassErrors()
            If Conectando Then lError.MessageError = ExpertisApp.Traslate("Ha ocurrido un error en el sistema de AEAT.") & ControlChars.CrLf

            lError.MessageError &= ex.Message
            lError.Elements = "IE818Rc"
            If res Is Nothing Then res = New LogProcess
            ReDim Preserve res.Errors(res.Errors.Count)
            res.Errors(res.Errors.Count - 1) = lError
        End Try

        ' A non-null CD818A means the call returned a response, which TratarResultadoIE818Rc then
        ' records against the inbox entry. Its LogProcess becomes the result.
        If Not CD818A Is Nothing Then
            Dim dataTratarResultado As New EMCSBandejaEntrada.DataTratarResultadoIE818Rc(data.IDBandejaEntrada, CD818A)
            res = ExpertisApp.ExecuteTask(Of EMCSBandejaEntrada.DataTratarResultadoIE818Rc, LogProcess)(AddressOf EMCSBandejaEntrada.TratarResultadoIE818Rc, dataTratarResultado)
        End If
        Return res
    End Function

#End Region

#Region "IE101"
    ''' <summary>
    ''' Mirrors RecogerCertificadosRecepcion for DAA documents. Entries are prepared by
    ''' PrepararRecogidaDAAs, and the result is Nothing unless at least one request logged errors.
    ''' </summary>
    Public Function RecogerDAAs(ByVal IDs As List(Of Guid)) As LogProcess
        Dim res As LogProcess
        Dim lRecepciones As List(Of EMCSBandejaEntrada.DataRecogidaDAAsResult) = ExpertisApp.ExecuteTask(Of List(Of Guid), List(Of EMCSBandejaEntrada.DataRecogidaDAAsResult))(AddressOf EMCSBandejaEntrada.PrepararRecogidaDAAs, IDs)
        For Each item As EMCSBandejaEntrada.DataRecogidaDAAsResult In lRecepciones
            Dim log As LogProcess = Nothing
            ' An internal entry is sent through IE101Rc, and an intra-community entry through
            ' SolicitarFicheroAEAT_IE801Rc. An entry with neither set is skipped.
            If Not item.EntradaInterno Is Nothing Then
                log = SolicitarFicheroAEAT_IE101Rc(item)
            ElseIf Not item.EntradaIntraComunitario Is Nothing Then
                log = SolicitarFicheroAEAT_IE801Rc(item)
            End If

            ' Only the Errors of each log are merged, keeping item order, and any other content of
            ' a successful log is dropped.
            If Not log Is Nothing AndAlso Not log.Errors Is Nothing AndAlso log.Errors.Count > 0 Then
                If res Is Nothing Then res = New LogProcess
                For Each locError In log.Errors
                    ReDim Preserve res.Errors(res.Errors.Length)
                    res.Errors(res.Errors.Length - 1) = locError
                Next
            End If
        Next
        Return res
    End Function

    ''' <summary>
    ''' Requests the internal DAA for one inbox entry from the IE101Rc service. It follows the same
    ''' URL check, certificate caching and error tagging as the certificate requests, with errors
    ''' tagged IE101Rc.
    ''' </summary>
    Public Function SolicitarFicheroAEAT_IE101Rc(ByVal data As EMCSBandejaEntrada.DataRecogidaDAAsResult) As LogProcess
        Dim res As LogProcess
        Dim Conectando As Boolean
        Dim IE101 As Cyrinex.Expertis.Business.EMCS.IE101Rc_DAA_Inter.IE101Tipo
        Try
            If Length(data.UrlService) > 0 Then
                Dim PS As Cyrinex.Expertis.Business.EMCS.IE101Rc_DAA_Inter.Ie101RcV1Service = New Cyrinex.Expertis.Business.EMCS.IE101Rc_DAA_Inter.Ie101RcV1Service()
                PS.Url = data.UrlService

                If mCertificado Is Nothing Then
                    mCertificado = New EMCSSecurity().GetCertificateX509_2()
                End If
                Dim x509c As System.Security.Cryptography.X509Certificates.X509Certificate2 = mCertificado
                If Not x509c Is Nothing Then
                    PS.ClientCertificates.Add(x509c)
                End If


                ' Conectando marks the span of the remote call, so the catch block adds the AEAT
                ' prefix only for errors raised inside it.
                Conectando = True
                IE101 = PS.Ie101RcV1(data.EntradaInterno)
                Conectando = False

            Else
                Dim lError As New ClassErrors
                lError.MessageError = ExpertisApp.Traslate("No se ha especificado la URL del servicio")
                lError.Elements = "IE101Rc"
                If res Is Nothing Then res = New LogProcess
                ReDim Preserve res.Errors(res.Errors.Count)
                res.Errors(res.Errors.Count - 1) = lError
            End If
        Catch ex As Exception
            Dim lError As New ClassErrors
            If Conectando Then lError.MessageError = ExpertisApp.Traslate("Ha ocurrido un error en el sistema de AEAT.") & ControlChars.CrLf
            lError.MessageError &= ex.Message
            lError.Elements = "IE101Rc"
            If res Is Nothing Then res = New LogProcess
            ReDim Preserve res.Errors(res.Errors.Count)
            res.Errors(res.Errors.Count - 1) = lError
        End Try

        ' The response is handed to TratarResultadoIE101Rc together with the inbox ID, and its
        ' LogProcess replaces res. res can only be Nothing here, because a response means no error
        ' was logged.
        If Not IE101 Is Nothing Then
            Dim dataTratarResultado As New EMCSBandejaEntrada.DataTratarResultadoIE101Rc(data.IDBandejaEntrada, IE101)
            res = ExpertisApp.ExecuteTask(Of EMCSBandejaEntrada.DataTratarResultadoIE101Rc, LogProcess)(AddressOf EMCSBandejaEntrada.TratarResultadoIE101Rc, dataTratarResultado)
        End If
        Return res
    End Function

#End Region

End Class
End Namespace
