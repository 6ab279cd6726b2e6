' Sends cash-payment records to the SII web service of the tax office selected by the inherited
' _ref value. It can submit, query or cancel them, and it picks among three regional service
' proxies and a default one. Each operation comes in a pair: a Convertir method turns the common
' Business.SII object into the regional type, and the matching web method sends that object
' through the proxy for the same region. Both calls must run under the same _ref. The payload
' travels as Object and is converted implicitly to the proxy's parameter type, so a mismatch fails
' at run time.
Imports System.Net
Imports System.Security.Cryptography.X509Certificates

Namespace ControladorServicio
    '''<summary>
    ''' Tratamiento de los cobros en metálico con Hacienda
    ''' </summary>
    Public Class OpTrascendenciaTributaria
        Inherits TratamientoHacienda

        ''' <summary>
        ''' SuministroLRCobrosMetalico
        ''' </summary>
        Public Function SuministroLRCobrosMetalico(ByVal url As String, ByVal Cert As X509Certificate2, ByVal opTrascendenciaTrib As Object) _
                                        As Object
            Dim resultado As Object = Nothing

            ' Dispatch on _ref: ARABA, BIZKAIA and GIPUZKOA each get their own proxy class, and
            ' any other value falls through to the generic siiService in the Else branch.
            If _ref = Business.SII.enumSIIHacienda.ARABA Then
                Dim objservice As New Business.SII.OpTrascendenciaTributaria.araba.siiService
                ' The endpoint always comes from the caller and replaces whatever address the
                ' proxy carries by default.
                objservice.Url = url
                ' A null certificate is accepted, and the request is then sent without a client
                ' certificate.
                If Not Cert Is Nothing Then objservice.ClientCertificates.Add(Cert)
                ' ServicePointManager.ServerCertificateValidationCallback is static and
                ' process-wide, so this assignment stays in effect for every later HTTPS request
                ' in the process. That includes requests from the BIZKAIA and default branches,
                ' which do not set it themselves.
                ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
                ' opTrascendenciaTrib is typed Object and is converted implicitly to the proxy's
                ' parameter type. With _ref = ARABA it must already be the
                ' araba.SuministroLRCobrosMetalico returned by ConvertirSuministroOpTrib; an
                ' object of another type raises an InvalidCastException here.
                resultado = objservice.SuministroLRCobrosMetalico(opTrascendenciaTrib)
                Return resultado
            ElseIf _ref = Business.SII.enumSIIHacienda.BIZKAIA Then
                Dim objservice As New Business.SII.OpTrascendenciaTributaria.bizkaia.siiService
                objservice.Url = url
                If Not Cert Is Nothing Then objservice.ClientCertificates.Add(Cert)
                ' Unlike the ARABA and GIPUZKOA branches, no validation callback is assigned here,
                ' so whatever value the process-wide setting already holds is used.
                resultado = objservice.SuministroLRCobrosMetalico(opTrascendenciaTrib)
                Return resultado
            ElseIf _ref = Business.SII.enumSIIHacienda.GIPUZKOA Then
                Dim objservice As New Business.SII.OpTrascendenciaTributaria.gipuzkoa.siiService
                objservice.Url = url
                If Not Cert Is Nothing Then objservice.ClientCertificates.Add(Cert)
                ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
                resultado = objservice.SuministroLRCobrosMetalico(opTrascendenciaTrib)
                Return resultado
            Else
                ' The fallback covers every _ref value other than the three regions, and it pairs
                ' with the Else branch of ConvertirSuministroOpTrib, which passes the object
                ' through unconverted.
                Dim objservice As New Business.SII.OpTrascendenciaTributaria.siiService
                objservice.Url = url
                If Not Cert Is Nothing Then objservice.ClientCertificates.Add(Cert)
                resultado = objservice.SuministroLRCobrosMetalico(opTrascendenciaTrib)
                Return resultado
            End If

        End Function

        ''' <summary> 
        ''' Convertir el objeto de tipo Business.SII a el correspondiente a la haciendas.  
        ''' </summary>
        ''' <param name="obj">objeto que se desea convertir</param>
        Public Function ConvertirSuministroOpTrib(ByVal obj As Business.SII.OpTrascendenciaTributaria.SuministroLRCobrosMetalico) As Object

            ' The branches mirror those of SuministroLRCobrosMetalico, so the object produced here
            ' fits the proxy that method builds for the same _ref.
            If _ref = Business.SII.enumSIIHacienda.ARABA Then
                Dim objlocal As Business.SII.OpTrascendenciaTributaria.araba.SuministroLRCobrosMetalico
                ' General.Convertir receives the target type at run time, and its result is
                ' assigned to the typed local by an implicit conversion.
                objlocal = General.Convertir(obj, _
                                             GetType(Business.SII.OpTrascendenciaTributaria.araba.SuministroLRCobrosMetalico))
                Return objlocal
            ElseIf _ref = Business.SII.enumSIIHacienda.BIZKAIA Then
                Dim objlocal As Business.SII.OpTrascendenciaTributaria.bizkaia.SuministroLRCobrosMetalico
                objlocal = General.Convertir(obj, _
                                             GetType(Business.SII.OpTrascendenciaTributaria.bizkaia.SuministroLRCobrosMetalico))
                Return objlocal
            ElseIf _ref = Business.SII.enumSIIHacienda.GIPUZKOA Then
                Dim objlocal As Business.SII.OpTrascendenciaTributaria.gipuzkoa.SuministroLRCobrosMetalico
                objlocal = General.Convertir(obj, _
                                             GetType(Business.SII.OpTrascendenciaTributaria.gipuzkoa.SuministroLRCobrosMetalico))
                Return objlocal
            Else
                ' The default branch returns the same instance unconverted, and the Else branch of
                ' SuministroLRCobrosMetalico hands it as is to the generic siiService.
                Return obj
            End If

        End Function

        ''' <summary>
        ''' 4.3.5.	ConsultaLRCobrosMetalico
        ''' </summary>
        Public Function ConsultaLRCobrosMetalico(ByVal url As String, ByVal Cert As X509Certificate2, ByVal opTrascendenciaTrib As Object) _
                                        As Object
            Dim resultado As Object = Nothing

            ' Same dispatch and proxy setup as SuministroLRCobrosMetalico; only the web method
            ' called differs.
            If _ref = Business.SII.enumSIIHacienda.ARABA Then
                Dim objservice As New Business.SII.OpTrascendenciaTributaria.araba.siiService
                objservice.Url = url
                If Not Cert Is Nothing Then objservice.ClientCertificates.Add(Cert)
                ' The same process-wide callback assignment as in the other ARABA branches.
                ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
                ' Expects the LRConsultaCobrosMetalicoType produced by ConvertirConsultaOpTrib
                ' under the same _ref value.
                resultado = objservice.ConsultaLRCobrosMetalico(opTrascendenciaTrib)
                Return resultado
            ElseIf _ref = Business.SII.enumSIIHacienda.BIZKAIA Then
                Dim objservice As New Business.SII.OpTrascendenciaTributaria.bizkaia.siiService
                objservice.Url = url
                If Not Cert Is Nothing Then objservice.ClientCertificates.Add(Cert)
                resultado = objservice.ConsultaLRCobrosMetalico(opTrascendenciaTrib)
                Return resultado
            ElseIf _ref = Business.SII.enumSIIHacienda.GIPUZKOA Then
                Dim objservice As New Business.SII.OpTrascendenciaTributaria.gipuzkoa.siiService
                objservice.Url = url
                If Not Cert Is Nothing Then objservice.ClientCertificates.Add(Cert)
                ' The GIPUZKOA branch sets the static callback too, so the setting made by
                ' whichever call ran last is the one in force.
                ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
                resultado = objservice.ConsultaLRCobrosMetalico(opTrascendenciaTrib)
                Return resultado
            Else
                ' The generic proxy receives the common query type unchanged from the Else branch
                ' of ConvertirConsultaOpTrib.
                Dim objservice As New Business.SII.OpTrascendenciaTributaria.siiService
                objservice.Url = url
                If Not Cert Is Nothing Then objservice.ClientCertificates.Add(Cert)
                resultado = objservice.ConsultaLRCobrosMetalico(opTrascendenciaTrib)
                Return resultado
            End If

        End Function

        ''' <summary> 
        ''' Convertir el objeto de tipo Business.SII a el correspondiente a la haciendas.  
        ''' </summary>
        ''' <param name="obj">objeto que se desea convertir</param>
        Public Function ConvertirConsultaOpTrib(ByVal obj As Business.SII.OpTrascendenciaTributaria.LRConsultaCobrosMetalicoType) As Object

            ' Converts the query object for the three regions; any other _ref value gets the same
            ' instance back.
            If _ref = Business.SII.enumSIIHacienda.ARABA Then
                Dim objlocal As Business.SII.OpTrascendenciaTributaria.araba.LRConsultaCobrosMetalicoType
                objlocal = General.Convertir(obj, _
                                             GetType(Business.SII.OpTrascendenciaTributaria.araba.LRConsultaCobrosMetalicoType))
                Return objlocal
            ElseIf _ref = Business.SII.enumSIIHacienda.BIZKAIA Then
                Dim objlocal As Business.SII.OpTrascendenciaTributaria.bizkaia.LRConsultaCobrosMetalicoType
                objlocal = General.Convertir(obj, _
                                             GetType(Business.SII.OpTrascendenciaTributaria.bizkaia.LRConsultaCobrosMetalicoType))
                Return objlocal
            ElseIf _ref = Business.SII.enumSIIHacienda.GIPUZKOA Then
                Dim objlocal As Business.SII.OpTrascendenciaTributaria.gipuzkoa.LRConsultaCobrosMetalicoType
                ' The target type must be the gipuzkoa LRConsultaCobrosMetalicoType, because that
                ' is what the gipuzkoa proxy in ConsultaLRCobrosMetalico receives.
                objlocal = General.Convertir(obj, _
                                             GetType(Business.SII.OpTrascendenciaTributaria.gipuzkoa.LRConsultaCobrosMetalicoType))
                Return objlocal
            Else
                ' No conversion is done for the default tax office, matching the generic proxy in
                ' ConsultaLRCobrosMetalico.
                Return obj
            End If

        End Function

        ''' <summary>
        ''' 4.3.6.	AnulacionLRCobrosMetalico
        ''' </summary>
        Public Function AnulacionLRCobrosMetalico(ByVal url As String, ByVal Cert As X509Certificate2, ByVal opTrascendenciaTrib As Object) _
                                        As Object
            Dim resultado As Object = Nothing

            ' Cancellation follows the same pattern: pick the proxy by _ref, set the URL, add the
            ' certificate if one is given, then call the web method.
            If _ref = Business.SII.enumSIIHacienda.ARABA Then
                Dim objservice As New Business.SII.OpTrascendenciaTributaria.araba.siiService
                objservice.Url = url
                If Not Cert Is Nothing Then objservice.ClientCertificates.Add(Cert)
                ' The static callback is assigned again here; this only matters if nothing earlier
                ' in the process has set it.
                ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
                ' Expects the BajaLRCobrosMetalico returned by ConvertirAnulacionOpTrib under the
                ' same _ref value.
                resultado = objservice.AnulacionLRCobrosMetalico(opTrascendenciaTrib)
                Return resultado
            ElseIf _ref = Business.SII.enumSIIHacienda.BIZKAIA Then
                Dim objservice As New Business.SII.OpTrascendenciaTributaria.bizkaia.siiService
                objservice.Url = url
                If Not Cert Is Nothing Then objservice.ClientCertificates.Add(Cert)
                ' The BIZKAIA proxy is called without assigning the validation callback, exactly
                ' as in the other two BIZKAIA branches.
                resultado = objservice.AnulacionLRCobrosMetalico(opTrascendenciaTrib)
                Return resultado
            ElseIf _ref = Business.SII.enumSIIHacienda.GIPUZKOA Then
                Dim objservice As New Business.SII.OpTrascendenciaTributaria.gipuzkoa.siiService
                objservice.Url = url
                If Not Cert Is Nothing Then objservice.ClientCertificates.Add(Cert)
                ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
                resultado = objservice.AnulacionLRCobrosMetalico(opTrascendenciaTrib)
                Return resultado
            Else
                ' Used for every _ref value outside the three regions, and it receives the
                ' BajaLRCobrosMetalico passed through by ConvertirAnulacionOpTrib.
                Dim objservice As New Business.SII.OpTrascendenciaTributaria.siiService
                objservice.Url = url
                If Not Cert Is Nothing Then objservice.ClientCertificates.Add(Cert)
                resultado = objservice.AnulacionLRCobrosMetalico(opTrascendenciaTrib)
                Return resultado
            End If

        End Function

        ''' <summary> 
        ''' Convertir el objeto de tipo Business.SII a el correspondiente a la haciendas.  
        ''' </summary>
        ''' <param name="obj">objeto que se desea convertir</param>
        Public Function ConvertirAnulacionOpTrib(ByVal obj As Business.SII.OpTrascendenciaTributaria.BajaLRCobrosMetalico) As Object

            ' Same three-way conversion as the other Convertir methods, here applied to the
            ' cancellation object.
            If _ref = Business.SII.enumSIIHacienda.ARABA Then
                Dim objlocal As Business.SII.OpTrascendenciaTributaria.araba.BajaLRCobrosMetalico
                objlocal = General.Convertir(obj, _
                                             GetType(Business.SII.OpTrascendenciaTributaria.araba.BajaLRCobrosMetalico))
                Return objlocal
            ElseIf _ref = Business.SII.enumSIIHacienda.BIZKAIA Then
                Dim objlocal As Business.SII.OpTrascendenciaTributaria.bizkaia.BajaLRCobrosMetalico
                objlocal = General.Convertir(obj, _
                                             GetType(Business.SII.OpTrascendenciaTributaria.bizkaia.BajaLRCobrosMetalico))
                Return objlocal
            ElseIf _ref = Business.SII.enumSIIHacienda.GIPUZKOA Then
                Dim objlocal As Business.SII.OpTrascendenciaTributaria.gipuzkoa.BajaLRCobrosMetalico
                objlocal = General.Convertir(obj, _
                                             GetType(Business.SII.OpTrascendenciaTributaria.gipuzkoa.BajaLRCobrosMetalico))
                Return objlocal
            Else
                ' Returned as is for the default tax office; AnulacionLRCobrosMetalico passes it
                ' straight to the generic proxy.
                Return obj
            End If

        End Function

    End Class

End Namespace
