' Requests AEAT's EMCS reply messages for previously submitted movement documents and passes each
' reply to a matching result handler. Batch methods take inbox record IDs and run a preparation
' task that builds one request per record. Each record is routed to the IE801Rc, IE110Rc, IE810Rc
' or IE103Rc request method here, or to the IE803Rc and IE813Rc methods elsewhere in this partial
' class. Every request method shares the same cached client certificate in mCertificado and
' reports problems as ClassErrors entries in a LogProcess. When a reply arrives, it is processed
' through ExpertisApp.ExecuteTask with the matching TratarResultado handler.
Option Compare Text

Imports Cyrinex.Expertis.Business.EMCS.EMCSBandejaEntrada
Imports Cyrinex.Expertis.Business.EMCS
Imports Cyrinex.Expertis.Business.General
Imports System.Web.Services.Protocols
Imports System.Net.NetworkInformation
Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports System.Web.Services
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Xml


Namespace Expertis.Application.ERP.EMCS

    Partial Public Class ServiciosEMCS

        ''' <summary>
        ''' Calls the intra-community IE801Rc service for one inbox record and returns either the
        ''' handler's LogProcess or a LogProcess holding the errors. It returns Nothing if the
        ''' service replies with Nothing and no exception occurs.
        ''' </summary>
        Public Function SolicitarFicheroAEAT_IE801Rc(ByVal data As DataRecogidaDAAsResult) As LogProcess

            ' Obtenemos el certificado
            Dim responseAEAT As Cyrinex.Expertis.Business.EMCS.IE801Rc_DAA_Intra.CD801AType
            ' Set to True only for the duration of the remote call, so the Catch block can tell an
            ' AEAT-side failure apart from a local one, such as certificate loading.
            Dim proxyLocal As Boolean
            ' Starts as Nothing and is created lazily by whichever branch first needs to record an
            ' error.
            Dim result As LogProcess

            Try

                ' Llamada al servicio:
                If Length(data.UrlService) > 0 Then
                    Dim service As New Cyrinex.Expertis.Business.EMCS.IE801Rc_DAA_Intra.Ie801RcV32Service
                    ' The endpoint comes from the prepared data rather than the proxy's default,
                    ' so each record can point at its own service address.
                    service.Url = data.UrlService
                    ' The certificate is loaded once and kept in the shared field. Later calls to
                    ' any of these request methods reuse it instead of querying EMCSSecurity
                    ' again.
                    If mCertificado Is Nothing Then mCertificado = New EMCSSecurity().GetCertificateX509_2
                    Dim oCertificado As X509Certificate2 = mCertificado
                    ' Without a certificate the call still goes out, just without client
                    ' authentication; any rejection then surfaces through the Catch block.
                    If Not oCertificado Is Nothing Then
                        service.ClientCertificates.Add(oCertificado)
                    End If
                    proxyLocal = True
                    ' This blocking SOAP call is the only step expected to throw an AEAT-side
                    ' error; the flag is reset only if it returns normally.
                    responseAEAT = service.Ie801RcV32(data.EntradaIntraComunitario)
                    proxyLocal = False
                Else
                    ' An empty URL is reported as an error instead of throwing, so the batch
                    ' callers keep going with the next record.
                    Dim oError As New ClassErrors
                    oError.MessageError = ExpertisApp.Traslate("No se ha especificado la URL del servicio")
                    oError.Elements = "IE801Rc"
                    If result Is Nothing Then result = New LogProcess
                    ' Grows the error array by one while keeping existing entries, for example
                    ' from 0 to 1 element, and the new error goes into the last slot.
                    ReDim Preserve result.Errors(result.Errors.Count)
                    result.Errors(result.Errors.Count - 1) = oError
                End If

            Catch ex As Exception
                Dim oError As New ClassErrors
                ' Example: if the proxy throws with a timeout message, the stored text is the
                ' translated AEAT notice, a line break, then the timeout message. A failure before
                ' the call stores only ex.Message.
                If proxyLocal = True Then oError.MessageError = ExpertisApp.Traslate("Ha ocurrido un error en el sistema de AEAT.") & vbCrLf
                oError.MessageError = oError.MessageError & ex.Message
                ' The element tag records which message type produced the error, so errors merged
                ' by the batch callers stay identifiable.
                oError.Elements = "IE801Rc"
                If result Is Nothing Then result = New LogProcess
                ReDim Preserve result.Errors(result.Errors.Count)
                result.Errors(result.Errors.Count - 1) = oError
            End Try


            ' A reply only exists when the call succeeded, so no errors were recorded. Replacing
            ' result with the handler's LogProcess therefore loses nothing.
            If Not responseAEAT Is Nothing Then
                Dim oData As New DataTratarResultadoIE801Rc(data.IDBandejaEntrada, responseAEAT)
                ' The reply is handled through ExecuteTask together with the inbox record ID it
                ' belongs to.
                result = ExpertisApp.ExecuteTask(Of DataTratarResultadoIE801Rc, LogProcess)(AddressOf TratarResultadoIE801Rc, oData)
            End If

            Return result

        End Function

        ''' <summary>
        ''' Collects cancellation replies for the given inbox IDs and merges every per-record error
        ''' into one LogProcess. Successful handler results are not kept, so Nothing means no record
        ''' reported errors.
        ''' </summary>
        Public Function RecogerCancelacionesDAAs(ByVal IDs As List(Of Guid)) As LogProcess

            Dim result As LogProcess
            ' The preparation task turns the IDs into request data, deciding for each record
            ' whether it is an internal or an intra-community movement.
            Dim Datos As List(Of DataRecogidaCancelDAAsResult) = ExpertisApp.ExecuteTask(Of List(Of Guid), List(Of DataRecogidaCancelDAAsResult))(AddressOf PrepararRecogidaCancelDAAs, IDs)
            For Each data As DataRecogidaCancelDAAsResult In Datos
                Dim oResult As LogProcess = Nothing

                'Emcs Interno
                If Not data.EntradaInterno Is Nothing Then
                    oResult = SolicitarFicheroAEAT_IE110Rc(data)
                ElseIf Not data.EntradaIntraComunitario Is Nothing Then
                    oResult = SolicitarFicheroAEAT_IE810Rc(data)
                End If

                ' Only results that actually contain errors are merged; a Nothing result or an
                ' empty error list adds nothing.
                If Not oResult Is Nothing AndAlso oResult.Errors IsNot Nothing AndAlso oResult.Errors.Count > 0 Then
                    If result Is Nothing Then result = New LogProcess()
                    For Each itemError As ClassErrors In oResult.Errors
                        ' Appends one slot per error. With 2 merged errors and 3 new ones, the
                        ' array grows 2→3→4→5 and each error fills the last slot.
                        ReDim Preserve result.Errors(result.Errors.Length)
                        result.Errors(result.Errors.Length - 1) = itemError
                    Next
                End If

            Next

            Return result

        End Function

        ''' <summary>
        ''' Requests the internal cancellation reply IE110Rc using data.EntradaInterno. Error
        ''' handling, certificate reuse and result replacement follow the IE801Rc request.
        ''' </summary>
        Public Function SolicitarFicheroAEAT_IE110Rc(ByVal data As DataRecogidaCancelDAAsResult) As LogProcess

            ' Obtenemos el certificado
            Dim responseAEAT As Cyrinex.Expertis.Business.EMCS.IE110Rc_Cancel_Inter.IE110Tipo
            Dim proxyLocal As Boolean
            Dim result As LogProcess

            Try

                ' Llamada al servicio:
                If Length(data.UrlService) > 0 Then
                    ' The internal cancellation proxy sends the internal payload, whereas IE810Rc
                    ' uses the intra-community payload of the same record type.
                    Dim service As New Cyrinex.Expertis.Business.EMCS.IE110Rc_Cancel_Inter.Ie110RcV1Service
                    service.Url = data.UrlService
                    If mCertificado Is Nothing Then mCertificado = New EMCSSecurity().GetCertificateX509_2
                    Dim oCertificado As X509Certificate2 = mCertificado
                    If Not oCertificado Is Nothing Then
                        service.ClientCertificates.Add(oCertificado)
                    End If
                    proxyLocal = True
                    responseAEAT = service.Ie110RcV1(data.EntradaInterno)
                    proxyLocal = False
                Else
                    Dim oError As New ClassErrors
                    oError.MessageError = ExpertisApp.Traslate("No se ha especificado la URL del servicio")
                    ' The tag IE110Rc marks errors from this request when the batch caller merges
                    ' them.
                    oError.Elements = "IE110Rc"
                    If result Is Nothing Then result = New LogProcess
                    ReDim Preserve result.Errors(result.Errors.Count)
                    result.Errors(result.Errors.Count - 1) = oError
                End If

            Catch ex As Exception
                Dim oError As New ClassErrors
                If proxyLocal = True Then oError.MessageError = ExpertisApp.Traslate("Ha ocurrido un error en el sistema de AEAT.") & vbCrLf
                oError.MessageError = oError.MessageError & ex.Message
                oError.Elements = "IE110Rc"
                If result Is Nothing Then result = New LogProcess
                ReDim Preserve result.Errors(result.Errors.Count)
                result.Errors(result.Errors.Count - 1) = oError
            End Try


            ' The IE110Rc handler receives the reply with its inbox record ID, and its LogProcess
            ' becomes the return value.
            If Not responseAEAT Is Nothing Then
                Dim oData As New DataTratarResultadoIE110Rc(data.IDBandejaEntrada, responseAEAT)
                result = ExpertisApp.ExecuteTask(Of DataTratarResultadoIE110Rc, LogProcess)(AddressOf TratarResultadoIE110Rc, oData)
            End If

            Return result

        End Function

        ''' <summary>
        ''' Requests the intra-community cancellation reply IE810Rc from
        ''' data.EntradaIntraComunitario, with the same error, certificate and handler flow as the
        ''' other request methods.
        ''' </summary>
        Public Function SolicitarFicheroAEAT_IE810Rc(ByVal data As DataRecogidaCancelDAAsResult) As LogProcess

            ' Obtenemos el certificado
            Dim responseAEAT As Cyrinex.Expertis.Business.EMCS.IE810Rc_Cancel_Intra.CD810AType
            Dim proxyLocal As Boolean
            Dim result As LogProcess

            Try

                ' Llamada al servicio:
                If Length(data.UrlService) > 0 Then
                    Dim service As New Cyrinex.Expertis.Business.EMCS.IE810Rc_Cancel_Intra.Ie810RcV32Service
                    service.Url = data.UrlService
                    If mCertificado Is Nothing Then mCertificado = New EMCSSecurity().GetCertificateX509_2
                    Dim oCertificado As X509Certificate2 = mCertificado
                    If Not oCertificado Is Nothing Then
                        service.ClientCertificates.Add(oCertificado)
                    End If
                    proxyLocal = True
                    ' Reached only when RecogerCancelacionesDAAs found no internal data for the
                    ' record.
                    responseAEAT = service.Ie810RcV32(data.EntradaIntraComunitario)
                    proxyLocal = False
                Else
                    Dim oError As New ClassErrors
                    oError.MessageError = ExpertisApp.Traslate("No se ha especificado la URL del servicio")
                    oError.Elements = "IE810Rc"
                    If result Is Nothing Then result = New LogProcess
                    ReDim Preserve result.Errors(result.Errors.Count)
                    result.Errors(result.Errors.Count - 1) = oError
                End If

            Catch ex As Exception
                Dim oError As New ClassErrors
                If proxyLocal = True Then oError.MessageError = ExpertisApp.Traslate("Ha ocurrido un error en el sistema de AEAT.") & vbCrLf
                oError.MessageError = oError.MessageError & ex.Message
                oError.Elements = "IE810Rc"
                If result Is Nothing Then result = New LogProcess
                ReDim Preserve result.Errors(result.Errors.Count)
                result.Errors(result.Errors.Count - 1) = oError
            End Try


            If Not responseAEAT Is Nothing Then
                Dim oData As New DataTratarResultadoIE810Rc(data.IDBandejaEntrada, responseAEAT)
                ' The IE810Rc handler's LogProcess replaces result, which is still Nothing at this
                ' point.
                result = ExpertisApp.ExecuteTask(Of DataTratarResultadoIE810Rc, LogProcess)(AddressOf TratarResultadoIE810Rc, oData)
            End If

            Return result

        End Function

        ''' <summary>
        ''' Collects destination-change replies for the given inbox IDs, merging only errors into
        ''' the returned LogProcess. It returns Nothing when nothing failed.
        ''' </summary>
        Public Function RecogerCambiosDestDAAs(ByVal IDs As List(Of Guid)) As LogProcess

            Dim result As LogProcess
            Dim Datos As List(Of DataRecogidaCambioDestDAAsResult) = ExpertisApp.ExecuteTask(Of List(Of Guid), List(Of DataRecogidaCambioDestDAAsResult))(AddressOf PrepararRecogidaCambioDestDAAs, IDs)
            For Each data As DataRecogidaCambioDestDAAsResult In Datos
                Dim oResult As LogProcess = Nothing

                'Emcs Interno
                If Not data.EntradaInterno Is Nothing Then
                    oResult = SolicitarFicheroAEAT_IE103Rc(data)
                ElseIf Not data.EntradaIntraComunitarioDestinatario Is Nothing Then
                    oResult = SolicitarFicheroAEAT_IE803Rc(data)
                ElseIf Not data.EntradaIntraComunitarioLugar Is Nothing Then
                    oResult = SolicitarFicheroAEAT_IE813Rc(data)
                End If

                If Not oResult Is Nothing AndAlso oResult.Errors IsNot Nothing AndAlso oResult.Errors.Count > 0 Then
                    If result Is Nothing Then result = New LogProcess()
                    For Each itemError As ClassErrors In oResult.Errors
                        ' Same growth as the cancellation batch: each error extends the array by
                        ' one element and lands in the last position.
                        ReDim Preserve result.Errors(result.Errors.Length)
                        result.Errors(result.Errors.Length - 1) = itemError
                    Next
                End If

            Next

            Return result

        End Function

        ''' <summary>
        ''' Requests the internal destination-change reply IE103Rc from data.EntradaInterno,
        ''' following the same pattern as the other request methods.
        ''' </summary>
        Public Function SolicitarFicheroAEAT_IE103Rc(ByVal data As DataRecogidaCambioDestDAAsResult) As LogProcess

            ' Obtenemos el certificado
            Dim responseAEAT As Cyrinex.Expertis.Business.EMCS.IE103Rc_CambioDest_Inter.IE103Tipo
            Dim proxyLocal As Boolean
            Dim result As LogProcess

            Try

                ' Llamada al servicio:
                If Length(data.UrlService) > 0 Then
                    Dim service As New Cyrinex.Expertis.Business.EMCS.IE103Rc_CambioDest_Inter.Ie103RcV1Service
                    service.Url = data.UrlService
                    If mCertificado Is Nothing Then mCertificado = New EMCSSecurity().GetCertificateX509_2
                    Dim oCertificado As X509Certificate2 = mCertificado
                    If Not oCertificado Is Nothing Then
                        service.ClientCertificates.Add(oCertificado)
                    End If
                    proxyLocal = True
                    ' If this call throws, proxyLocal is still True, so the stored message gets
                    ' the AEAT prefix.
                    responseAEAT = service.Ie103RcV1(data.EntradaInterno)
                    proxyLocal = False
                Else
                    Dim oError As New ClassErrors
                    oError.MessageError = ExpertisApp.Traslate("No se ha especificado la URL del servicio")
                    oError.Elements = "IE103Rc"
                    If result Is Nothing Then result = New LogProcess
                    ReDim Preserve result.Errors(result.Errors.Count)
                    result.Errors(result.Errors.Count - 1) = oError
                End If

            Catch ex As Exception
                Dim oError As New ClassErrors
                If proxyLocal = True Then oError.MessageError = ExpertisApp.Traslate("Ha ocurrido un error en el sistema de AEAT.") & vbCrLf
                oError.MessageError = oError.MessageError & ex.Message
                ' The IE103Rc tag distinguishes these errors from those of the intra-community
                ' destination-change requests merged in the same batch.
                oError.Elements = "IE103Rc"
                If result Is Nothing Then result = New LogProcess
                ReDim Preserve result.Errors(result.Errors.Count)
                result.Errors(result.Errors.Count - 1) = oError
            End Try


            If Not responseAEAT Is Nothing Then
                Dim oData As New DataTratarResultadoIE103Rc(data.IDBandejaEntrada, responseAEAT)
                ' The IE103Rc handler processes the reply for its inbox record, and its LogProcess
                ' is what the batch caller inspects for errors.
                result = ExpertisApp.ExecuteTask(Of DataTratarResultadoIE103Rc, LogProcess)(AddressOf TratarResultadoIE103Rc, oData)
            End If

            Return result

        End Function

    End Class

End Namespace
