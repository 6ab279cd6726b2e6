' Sends intra-community operation records to a web service through a proxy chosen by the inherited
' _ref value: the Araba, Bizkaia or Gipuzkoa proxy, or the default proxy for any other value. Each
' of the three operations (submission, query, cancellation) has a Convertir method that turns a
' default-namespace request into the matching regional type. A caller converts first, then passes
' the result to the operation of the same kind, on the same instance and with the same _ref value.
' Requests and responses travel as Object, so the caller casts the response to the regional
' response type.
Option Compare Text

Imports Cyrinex.Expertis.Business.SII
Imports Cyrinex.Expertis.Business.SII.OpIntracomunitarias
Imports System.Security.Cryptography.X509Certificates
Imports Cyrinex.expertis.Business.SII.VBNetUtils.BusinessModel

Namespace ControladorServicio

    ''' <summary>
    ''' Holds no state of its own; each method reads _ref from TratamientoHacienda on every call, so
    ''' changing _ref between the convert step and the send step leaves the request with the wrong
    ''' type.
    ''' </summary>
    Public Class OpIntracomunitarias
        Inherits TratamientoHacienda

        ''' <summary>
        ''' Builds a new proxy on every call and sets its endpoint, then sends the request. The
        ''' opIntracomunitarias argument must already be of the regional type for the current _ref,
        ''' as returned by ConvertirSuministroOpIntra. Otherwise CType throws InvalidCastException
        ''' before anything is sent.
        ''' </summary>
        Public Function SuministroLRDetOperacionIntracomunitaria(ByVal url As String, ByVal Cert As X509Certificate2, ByVal opIntracomunitarias As _
                Object) As Object
            Dim output As Object = Nothing
            ' The branch order sets which proxy and request type are used; any _ref value other
            ' than the three named ones falls through to the default proxy.
            If _ref = enumSIIHacienda.Araba Then
                Dim objService As New Cyrinex.Expertis.Business.SII.OpIntracomunitarias.araba.siiService
                objService.Url = url
                ' A Nothing certificate is skipped, so the request goes out without a client
                ' certificate.
                If Not Cert Is Nothing Then
                    objService.ClientCertificates.Add(Cert)
                End If
                ' This assignment replaces the process-wide validation callback on
                ' ServicePointManager, not just this proxy's. It stays in effect for later HTTPS
                ' calls made anywhere in the process.
                Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
                ' If the request is, for example, a default-namespace
                ' SuministroLRDetOperacionIntracomunitaria that was never converted, this cast to
                ' the araba type fails at run time.
                output = objService.SuministroLRDetOperacionIntracomunitaria _
                (CType(opIntracomunitarias, Cyrinex.Expertis.Business.SII.OpIntracomunitarias.araba.SuministroLRDetOperacionIntracomunitaria))

            ElseIf _ref = enumSIIHacienda.Bizkaia Then
                ' The Bizkaia branch does not assign ServerCertificateValidationCallback, so
                ' whatever callback an earlier call left on ServicePointManager applies here.
                Dim objService As New Cyrinex.Expertis.Business.SII.OpIntracomunitarias.bizkaia.siiService
                objService.Url = url
                If Not Cert Is Nothing Then
                    objService.ClientCertificates.Add(Cert)
                End If
                ' The proxy's response comes back as Object, and the caller must cast it to the
                ' Bizkaia response type.
                output = objService.SuministroLRDetOperacionIntracomunitaria _
                (CType(opIntracomunitarias, Cyrinex.Expertis.Business.SII.OpIntracomunitarias.bizkaia.SuministroLRDetOperacionIntracomunitaria))

            ElseIf _ref = enumSIIHacienda.Gipuzkoa Then
                Dim objService As New Cyrinex.Expertis.Business.SII.OpIntracomunitarias.gipuzkoa.siiService
                objService.Url = url
                If Not Cert Is Nothing Then
                    objService.ClientCertificates.Add(Cert)
                End If
                Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
                output = objService.SuministroLRDetOperacionIntracomunitaria _
                (CType(opIntracomunitarias, Cyrinex.Expertis.Business.SII.OpIntracomunitarias.gipuzkoa.SuministroLRDetOperacionIntracomunitaria))
            Else
                ' The default branch uses the proxy in the base OpIntracomunitarias namespace. The
                ' request passes through unchanged, since ConvertirSuministroOpIntra returns it
                ' as-is for this case.
                Dim objService As New Cyrinex.Expertis.Business.SII.OpIntracomunitarias.siiService
                objService.Url = url
                If Not Cert Is Nothing Then
                    objService.ClientCertificates.Add(Cert)
                End If
                output = objService.SuministroLRDetOperacionIntracomunitaria _
                (CType(opIntracomunitarias, Cyrinex.Expertis.Business.SII.OpIntracomunitarias.SuministroLRDetOperacionIntracomunitaria))
            End If

            ' output stays Nothing only if the proxy call itself returns Nothing, because every
            ' branch assigns it.
            Return output
        End Function

        ''' <summary>
        ''' Turns a default-namespace submission into the type the current _ref's proxy expects,
        ''' through General.Convertir. Its result is meant as the opIntracomunitarias argument of
        ''' SuministroLRDetOperacionIntracomunitaria.
        ''' </summary>
        Public Function ConvertirSuministroOpIntra(ByVal obj As Cyrinex.Expertis.Business.SII.OpIntracomunitarias. _
                SuministroLRDetOperacionIntracomunitaria) As Object

            If _ref = enumSIIHacienda.Araba Then
                ' General.Convertir receives the target Type and returns an untyped object, which
                ' the next line casts. A result of any other type makes that CType throw.
                Dim temp = General.Convertir(obj, GetType(Cyrinex.Expertis.Business.SII.OpIntracomunitarias. _
                              araba.SuministroLRDetOperacionIntracomunitaria))
                Return CType(temp, Cyrinex.Expertis.Business.SII.OpIntracomunitarias. _
                araba.SuministroLRDetOperacionIntracomunitaria)
            ElseIf _ref = enumSIIHacienda.Bizkaia Then
                Dim temp = General.Convertir(obj, GetType(Cyrinex.Expertis.Business.SII.OpIntracomunitarias. _
                              bizkaia.SuministroLRDetOperacionIntracomunitaria))
                Return CType(temp, Cyrinex.Expertis.Business.SII.OpIntracomunitarias. _
                bizkaia.SuministroLRDetOperacionIntracomunitaria)
            ElseIf _ref = enumSIIHacienda.Gipuzkoa Then
                Dim temp = General.Convertir(obj, GetType(Cyrinex.Expertis.Business.SII.OpIntracomunitarias. _
                              gipuzkoa.SuministroLRDetOperacionIntracomunitaria))
                Return CType(temp, Cyrinex.Expertis.Business.SII.OpIntracomunitarias. _
                gipuzkoa.SuministroLRDetOperacionIntracomunitaria)
            Else
                ' No conversion is needed for the default proxy, so the same instance is returned
                ' and any change the caller makes to it later is seen by the send step.
                Return obj
            End If

        End Function

        ''' <summary>
        ''' Works like SuministroLRDetOperacionIntracomunitaria but calls the query operation. The
        ''' request must be the regional LRConsultaDetOperIntracomunitariasType for the current
        ''' _ref, normally taken from ConvertirConsultaOpIntra.
        ''' </summary>
        Public Function ConsultaLRDetOperacionIntracomunitaria(ByVal url As String, ByVal Cert As X509Certificate2, ByVal opIntracomunitarias As _
                Object) As Object
            Dim output As Object = Nothing
            If _ref = enumSIIHacienda.Araba Then
                Dim objService As New Cyrinex.Expertis.Business.SII.OpIntracomunitarias.araba.siiService
                objService.Url = url
                If Not Cert Is Nothing Then
                    objService.ClientCertificates.Add(Cert)
                End If
                ' Replaces the shared validation callback for the whole process, as in the
                ' submission method.
                Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
                output = objService.ConsultaLRDetOperacionIntracomunitaria _
                (CType(opIntracomunitarias, Cyrinex.Expertis.Business.SII.OpIntracomunitarias.araba.LRConsultaDetOperIntracomunitariasType))

            ElseIf _ref = enumSIIHacienda.Bizkaia Then
                ' Like the other Bizkaia branches, this one leaves the current validation callback
                ' on ServicePointManager untouched.
                Dim objService As New Cyrinex.Expertis.Business.SII.OpIntracomunitarias.bizkaia.siiService
                objService.Url = url
                If Not Cert Is Nothing Then
                    objService.ClientCertificates.Add(Cert)
                End If
                output = objService.ConsultaLRDetOperacionIntracomunitaria _
                (CType(opIntracomunitarias, Cyrinex.Expertis.Business.SII.OpIntracomunitarias.bizkaia.LRConsultaDetOperIntracomunitariasType))

            ElseIf _ref = enumSIIHacienda.Gipuzkoa Then
                Dim objService As New Cyrinex.Expertis.Business.SII.OpIntracomunitarias.gipuzkoa.siiService
                objService.Url = url
                If Not Cert Is Nothing Then
                    objService.ClientCertificates.Add(Cert)
                End If
                Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
                output = objService.ConsultaLRDetOperacionIntracomunitaria _
                (CType(opIntracomunitarias, Cyrinex.Expertis.Business.SII.OpIntracomunitarias.gipuzkoa.LRConsultaDetOperIntracomunitariasType))
            Else
                Dim objService As New Cyrinex.Expertis.Business.SII.OpIntracomunitarias.siiService
                objService.Url = url
                If Not Cert Is Nothing Then
                    objService.ClientCertificates.Add(Cert)
                End If
                output = objService.ConsultaLRDetOperacionIntracomunitaria _
                (CType(opIntracomunitarias, Cyrinex.Expertis.Business.SII.OpIntracomunitarias.LRConsultaDetOperIntracomunitariasType))
            End If

            ' The query response is returned as Object, and its concrete type depends on which
            ' branch ran.
            Return output
        End Function

        ''' <summary>
        ''' Converts a default-namespace query request into the regional query type for the current
        ''' _ref. Its result is meant for ConsultaLRDetOperacionIntracomunitaria.
        ''' </summary>
        Public Function ConvertirConsultaOpIntra(ByVal obj As Cyrinex.Expertis.Business.SII.OpIntracomunitarias. _
                LRConsultaDetOperIntracomunitariasType) As Object

            If _ref = enumSIIHacienda.Araba Then
                Dim temp = General.Convertir(obj, GetType(Cyrinex.Expertis.Business.SII.OpIntracomunitarias. _
                              araba.LRConsultaDetOperIntracomunitariasType))
                Return CType(temp, Cyrinex.Expertis.Business.SII.OpIntracomunitarias. _
                araba.LRConsultaDetOperIntracomunitariasType)
            ElseIf _ref = enumSIIHacienda.Bizkaia Then
                Dim temp = General.Convertir(obj, GetType(Cyrinex.Expertis.Business.SII.OpIntracomunitarias. _
                              bizkaia.LRConsultaDetOperIntracomunitariasType))
                Return CType(temp, Cyrinex.Expertis.Business.SII.OpIntracomunitarias. _
                bizkaia.LRConsultaDetOperIntracomunitariasType)
            ElseIf _ref = enumSIIHacienda.Gipuzkoa Then
                Dim temp = General.Convertir(obj, GetType(Cyrinex.Expertis.Business.SII.OpIntracomunitarias. _
                              gipuzkoa.LRConsultaDetOperIntracomunitariasType))
                Return CType(temp, Cyrinex.Expertis.Business.SII.OpIntracomunitarias. _
                gipuzkoa.LRConsultaDetOperIntracomunitariasType)
            Else
                ' Any _ref other than the three regional values returns the input itself, and the
                ' default proxy accepts it without conversion.
                Return obj
            End If

        End Function

        ''' <summary>
        ''' Works like the other two send methods but calls the cancellation operation with a
        ''' BajaLRDetOperacionIntracomunitaria. The argument must match the current _ref's
        ''' namespace, normally the output of ConvertirAnulacionOpIntra.
        ''' </summary>
        Public Function AnulacionLRDetOperacionIntracomunitaria(ByVal url As String, ByVal Cert As X509Certificate2, ByVal opIntracomunitarias As _
                Object) As Object
            Dim output As Object = Nothing
            If _ref = enumSIIHacienda.Araba Then
                Dim objService As New Cyrinex.Expertis.Business.SII.OpIntracomunitarias.araba.siiService
                objService.Url = url
                If Not Cert Is Nothing Then
                    objService.ClientCertificates.Add(Cert)
                End If
                ' As in the other Araba branches, the callback assignment affects every HTTPS
                ' connection in the process, not only this proxy.
                Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
                output = objService.AnulacionLRDetOperacionIntracomunitaria _
                (CType(opIntracomunitarias, Cyrinex.Expertis.Business.SII.OpIntracomunitarias.araba.BajaLRDetOperacionIntracomunitaria))

            ElseIf _ref = enumSIIHacienda.Bizkaia Then
                Dim objService As New Cyrinex.Expertis.Business.SII.OpIntracomunitarias.bizkaia.siiService
                objService.Url = url
                If Not Cert Is Nothing Then
                    objService.ClientCertificates.Add(Cert)
                End If
                output = objService.AnulacionLRDetOperacionIntracomunitaria _
                (CType(opIntracomunitarias, Cyrinex.Expertis.Business.SII.OpIntracomunitarias.bizkaia.BajaLRDetOperacionIntracomunitaria))

            ElseIf _ref = enumSIIHacienda.Gipuzkoa Then
                Dim objService As New Cyrinex.Expertis.Business.SII.OpIntracomunitarias.gipuzkoa.siiService
                objService.Url = url
                If Not Cert Is Nothing Then
                    objService.ClientCertificates.Add(Cert)
                End If
                Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
                output = objService.AnulacionLRDetOperacionIntracomunitaria _
                (CType(opIntracomunitarias, Cyrinex.Expertis.Business.SII.OpIntracomunitarias.gipuzkoa.BajaLRDetOperacionIntracomunitaria))
            Else
                ' The default proxy receives the base-namespace cancellation type, so callers for
                ' this case can skip conversion or pass the unchanged result of
                ' ConvertirAnulacionOpIntra.
                Dim objService As New Cyrinex.Expertis.Business.SII.OpIntracomunitarias.siiService
                objService.Url = url
                If Not Cert Is Nothing Then
                    objService.ClientCertificates.Add(Cert)
                End If
                output = objService.AnulacionLRDetOperacionIntracomunitaria _
                (CType(opIntracomunitarias, Cyrinex.Expertis.Business.SII.OpIntracomunitarias.BajaLRDetOperacionIntracomunitaria))
            End If

            ' The cancellation response is returned untyped, so the caller casts it to the
            ' response type of the branch that ran.
            Return output
        End Function

        ''' <summary>
        ''' Converts a default-namespace cancellation request into the regional type for the current
        ''' _ref. The result is meant for AnulacionLRDetOperacionIntracomunitaria on the same
        ''' instance.
        ''' </summary>
        Public Function ConvertirAnulacionOpIntra(ByVal obj As Cyrinex.Expertis.Business.SII.OpIntracomunitarias. _
                BajaLRDetOperacionIntracomunitaria) As Object

            If _ref = enumSIIHacienda.Araba Then
                Dim temp = General.Convertir(obj, GetType(Cyrinex.Expertis.Business.SII.OpIntracomunitarias. _
                              araba.BajaLRDetOperacionIntracomunitaria))
                Return CType(temp, Cyrinex.Expertis.Business.SII.OpIntracomunitarias. _
                araba.BajaLRDetOperacionIntracomunitaria)
            ElseIf _ref = enumSIIHacienda.Bizkaia Then
                Dim temp = General.Convertir(obj, GetType(Cyrinex.Expertis.Business.SII.OpIntracomunitarias. _
                              bizkaia.BajaLRDetOperacionIntracomunitaria))
                Return CType(temp, Cyrinex.Expertis.Business.SII.OpIntracomunitarias. _
                bizkaia.BajaLRDetOperacionIntracomunitaria)
            ElseIf _ref = enumSIIHacienda.Gipuzkoa Then
                Dim temp = General.Convertir(obj, GetType(Cyrinex.Expertis.Business.SII.OpIntracomunitarias. _
                              gipuzkoa.BajaLRDetOperacionIntracomunitaria))
                Return CType(temp, Cyrinex.Expertis.Business.SII.OpIntracomunitarias. _
                gipuzkoa.BajaLRDetOperacionIntracomunitaria)
            Else
                ' For the default proxy the cancellation request needs no conversion and is
                ' returned unchanged.
                Return obj
            End If

        End Function

    End Class

End Namespace
