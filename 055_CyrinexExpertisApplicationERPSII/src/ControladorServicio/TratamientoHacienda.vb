' Sends SII invoice and collection records to the tax-authority web service that matches the
' instance's _ref setting, and turns neutral request objects into that authority's own generated
' types. Each class inherits _ref and ServerCertificateValidationCallback from TratamientoHacienda
' and branches on _ref: Araba, Bizkaia and Gipuzkoa each get their own proxy and request type, and
' any other value falls through to the default service and types. The intended order is to build a
' request in the default type, pass it through the matching Convertir method, then hand the result
' to the send or query method, which casts it back to the regional type. Option Compare Text makes
' any string comparison in this file case-insensitive.
Option Compare Text

Imports System.Net
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates
Imports Cyrinex.Expertis.Business.SII

Namespace ControladorServicio

  ''' <summary>
  ''' Wraps the three received-invoice operations (submission, query, cancellation), each paired
  ''' with a Convertir method that produces the request type its branch casts to.
  ''' </summary>
  Public Class FacturasRecibidas
    Inherits TratamientoHacienda

    ''' <summary>
    ''' The payload is typed Object so one signature serves all four regional request types. CType
    ''' throws InvalidCastException if it is not the exact type of the branch _ref selects, which is
    ''' why it should come from ConvertirSuministroFR on the same instance. A new proxy is built per
    ''' call, so URL and certificate never carry over between calls.
    ''' </summary>
    Public Function SuministroLRFacturasRecibidas(ByVal url As String, ByVal Cert As X509Certificate2, ByVal facturasRecibidas As Object) As Object
      Dim oRes As Object = Nothing

      ' Only these three values get dedicated proxies; every other _ref value, whatever its
      ' meaning, uses the default siiService in the Else branch.
      If _ref = enumSIIHacienda.Araba Then
        Dim araba As New Cyrinex.Expertis.Business.SII.FacturasRecibidas.araba.siiService
        araba.Url = url
        ' A Nothing certificate is allowed and simply leaves the proxy with no client certificate,
        ' so the request goes out without client authentication.
        If Not Cert Is Nothing Then
          araba.ClientCertificates.Add(Cert)
        End If
        ' ServicePointManager is process-wide, so this assignment replaces any earlier callback
        ' and stays in effect for all later HTTPS requests in the process, including Bizkaia and
        ' default calls, which do not set it themselves.
        ServicePointManager.ServerCertificateValidationCallback = New RemoteCertificateValidationCallback(AddressOf ServerCertificateValidationCallback)
        ' The service response is returned as Object; the caller must cast it to the araba
        ' response type to read it.
        oRes = araba.SuministroLRFacturasRecibidas(CType(facturasRecibidas, Cyrinex.Expertis.Business.SII.FacturasRecibidas.araba.SuministroLRFacturasRecibidas))

      ElseIf _ref = enumSIIHacienda.Bizkaia Then
        ' Unlike Araba and Gipuzkoa, this branch leaves the certificate validation callback as it
        ' is, so whatever callback was installed last applies here.
        Dim bizkaia As New Cyrinex.Expertis.Business.SII.FacturasRecibidas.bizkaia.siiService
        bizkaia.Url = url
        If Not Cert Is Nothing Then
          bizkaia.ClientCertificates.Add(Cert)
        End If
        oRes = bizkaia.SuministroLRFacturasRecibidas(CType(facturasRecibidas, Cyrinex.Expertis.Business.SII.FacturasRecibidas.bizkaia.SuministroLRFacturasRecibidas))

      ElseIf _ref = enumSIIHacienda.Gipuzkoa Then
        Dim gipuzkoa As New Cyrinex.Expertis.Business.SII.FacturasRecibidas.gipuzkoa.siiService
        gipuzkoa.Url = url
        If Not Cert Is Nothing Then
          gipuzkoa.ClientCertificates.Add(Cert)
        End If
        ServicePointManager.ServerCertificateValidationCallback = New RemoteCertificateValidationCallback(AddressOf ServerCertificateValidationCallback)
        oRes = gipuzkoa.SuministroLRFacturasRecibidas(CType(facturasRecibidas, Cyrinex.Expertis.Business.SII.FacturasRecibidas.gipuzkoa.SuministroLRFacturasRecibidas))

      Else
        ' Default branch for any _ref other than the three named authorities; it uses the types
        ' from the root FacturasRecibidas namespace, the same ones the Convertir methods take as
        ' input.
        Dim stacv As New Cyrinex.Expertis.Business.SII.FacturasRecibidas.siiService
        stacv.Url = url
        If Not Cert Is Nothing Then
          stacv.ClientCertificates.Add(Cert)
        End If
        oRes = stacv.SuministroLRFacturasRecibidas(CType(facturasRecibidas, Cyrinex.Expertis.Business.SII.FacturasRecibidas.SuministroLRFacturasRecibidas))
      End If

      Return oRes

    End Function

    ''' <summary>
    ''' Maps a request built in the default type onto the type of the authority _ref selects, by
    ''' calling General.Convertir with the target type. For any other _ref the object already has
    ''' the right type, so it is returned unchanged and the Else branch of
    ''' SuministroLRFacturasRecibidas can cast it directly.
    ''' </summary>
    Public Function ConvertirSuministroFR(ByVal obj As Cyrinex.Expertis.Business.SII.FacturasRecibidas.SuministroLRFacturasRecibidas) As Object
      If _ref = enumSIIHacienda.Araba Then
        ' General.Convertir returns a value that is implicitly narrowed to the regional type here,
        ' so a result of any other type fails at this assignment rather than later in the web
        ' call.
        Dim subc As Cyrinex.Expertis.Business.SII.FacturasRecibidas.araba.SuministroLRFacturasRecibidas = General.Convertir(obj, GetType(Cyrinex.Expertis.Business.SII.FacturasRecibidas.araba.SuministroLRFacturasRecibidas))
        Return subc

      ElseIf _ref = enumSIIHacienda.Bizkaia Then
        Dim subc As Cyrinex.Expertis.Business.SII.FacturasRecibidas.bizkaia.SuministroLRFacturasRecibidas = General.Convertir(obj, GetType(Cyrinex.Expertis.Business.SII.FacturasRecibidas.bizkaia.SuministroLRFacturasRecibidas))
        Return subc

      ElseIf _ref = enumSIIHacienda.Gipuzkoa Then
        Dim subc As Cyrinex.Expertis.Business.SII.FacturasRecibidas.gipuzkoa.SuministroLRFacturasRecibidas = General.Convertir(obj, GetType(Cyrinex.Expertis.Business.SII.FacturasRecibidas.gipuzkoa.SuministroLRFacturasRecibidas))
        Return subc

      Else
        ' No copy is made; the caller receives the same instance it passed in.
        Return obj
      End If
    End Function

    ''' <summary>
    ''' Same pattern as SuministroLRFacturasRecibidas, but the request is a received-invoice query
    ''' (LRConsultaRecibidasType). The payload should come from ConvertirConsultaFR on the same
    ''' instance so that the type matches the branch.
    ''' </summary>
    Public Function ConsultaLRFacturasRecibidas(ByVal url As String, ByVal Cert As X509Certificate2, ByVal facturasRecibidas As Object) As Object
      Dim oRes As Object = Nothing

      If _ref = enumSIIHacienda.Araba Then
        Dim araba As New Cyrinex.Expertis.Business.SII.FacturasRecibidas.araba.siiService
        araba.Url = url
        If Not Cert Is Nothing Then
          araba.ClientCertificates.Add(Cert)
        End If
        ServicePointManager.ServerCertificateValidationCallback = New RemoteCertificateValidationCallback(AddressOf ServerCertificateValidationCallback)
        ' The callback is assigned again on every Araba call; because the delegate target is this
        ' instance, the most recently used instance is the one whose callback runs for later
        ' connections.
        oRes = araba.ConsultaLRFacturasRecibidas(CType(facturasRecibidas, Cyrinex.Expertis.Business.SII.FacturasRecibidas.araba.LRConsultaRecibidasType))

      ElseIf _ref = enumSIIHacienda.Bizkaia Then
        Dim bizkaia As New Cyrinex.Expertis.Business.SII.FacturasRecibidas.bizkaia.siiService
        bizkaia.Url = url
        If Not Cert Is Nothing Then
          bizkaia.ClientCertificates.Add(Cert)
        End If
        oRes = bizkaia.ConsultaLRFacturasRecibidas(CType(facturasRecibidas, Cyrinex.Expertis.Business.SII.FacturasRecibidas.bizkaia.LRConsultaRecibidasType))

      ElseIf _ref = enumSIIHacienda.Gipuzkoa Then
        Dim gipuzkoa As New Cyrinex.Expertis.Business.SII.FacturasRecibidas.gipuzkoa.siiService
        gipuzkoa.Url = url
        If Not Cert Is Nothing Then
          gipuzkoa.ClientCertificates.Add(Cert)
        End If
        ServicePointManager.ServerCertificateValidationCallback = New RemoteCertificateValidationCallback(AddressOf ServerCertificateValidationCallback)
        oRes = gipuzkoa.ConsultaLRFacturasRecibidas(CType(facturasRecibidas, Cyrinex.Expertis.Business.SII.FacturasRecibidas.gipuzkoa.LRConsultaRecibidasType))

      Else
        Dim stacv As New Cyrinex.Expertis.Business.SII.FacturasRecibidas.siiService
        stacv.Url = url
        If Not Cert Is Nothing Then
          stacv.ClientCertificates.Add(Cert)
        End If
        oRes = stacv.ConsultaLRFacturasRecibidas(CType(facturasRecibidas, Cyrinex.Expertis.Business.SII.FacturasRecibidas.LRConsultaRecibidasType))
      End If

      Return oRes

    End Function

    ''' <summary>
    ''' Converts a default-type query request to the regional query type. It follows the same _ref
    ''' branches as ConsultaLRFacturasRecibidas, so both must be called on instances with the same
    ''' _ref.
    ''' </summary>
    Public Function ConvertirConsultaFR(ByVal obj As Cyrinex.Expertis.Business.SII.FacturasRecibidas.LRConsultaRecibidasType) As Object
      If _ref = enumSIIHacienda.Araba Then
        Dim subc As Cyrinex.Expertis.Business.SII.FacturasRecibidas.araba.LRConsultaRecibidasType = General.Convertir(obj, GetType(Cyrinex.Expertis.Business.SII.FacturasRecibidas.araba.LRConsultaRecibidasType))
        Return subc

      ElseIf _ref = enumSIIHacienda.Bizkaia Then
        Dim subc As Cyrinex.Expertis.Business.SII.FacturasRecibidas.bizkaia.LRConsultaRecibidasType = General.Convertir(obj, GetType(Cyrinex.Expertis.Business.SII.FacturasRecibidas.bizkaia.LRConsultaRecibidasType))
        Return subc

      ElseIf _ref = enumSIIHacienda.Gipuzkoa Then
        Dim subc As Cyrinex.Expertis.Business.SII.FacturasRecibidas.gipuzkoa.LRConsultaRecibidasType = General.Convertir(obj, GetType(Cyrinex.Expertis.Business.SII.FacturasRecibidas.gipuzkoa.LRConsultaRecibidasType))
        Return subc

      Else
        Return obj
      End If
    End Function

    ''' <summary>
    ''' Sends a cancellation (BajaLRFacturasRecibidas) to the selected authority. Like the other
    ''' senders, it needs a payload already in the regional type, normally produced by
    ''' ConvertirAnulacionFR.
    ''' </summary>
    Public Function AnulacionLRFacturasRecibidas(ByVal url As String, ByVal Cert As X509Certificate2, ByVal facturasRecibidas As Object) As Object
      Dim oRes As Object = Nothing

      If _ref = enumSIIHacienda.Araba Then
        Dim araba As New Cyrinex.Expertis.Business.SII.FacturasRecibidas.araba.siiService
        araba.Url = url
        If Not Cert Is Nothing Then
          araba.ClientCertificates.Add(Cert)
        End If
        ServicePointManager.ServerCertificateValidationCallback = New RemoteCertificateValidationCallback(AddressOf ServerCertificateValidationCallback)
        ' A payload of the default type reaching this Araba branch without conversion fails in
        ' CType before any network traffic.
        oRes = araba.AnulacionLRFacturasRecibidas(CType(facturasRecibidas, Cyrinex.Expertis.Business.SII.FacturasRecibidas.araba.BajaLRFacturasRecibidas))

      ElseIf _ref = enumSIIHacienda.Bizkaia Then
        Dim bizkaia As New Cyrinex.Expertis.Business.SII.FacturasRecibidas.bizkaia.siiService
        bizkaia.Url = url
        If Not Cert Is Nothing Then
          bizkaia.ClientCertificates.Add(Cert)
        End If
        oRes = bizkaia.AnulacionLRFacturasRecibidas(CType(facturasRecibidas, Cyrinex.Expertis.Business.SII.FacturasRecibidas.bizkaia.BajaLRFacturasRecibidas))

      ElseIf _ref = enumSIIHacienda.Gipuzkoa Then
        Dim gipuzkoa As New Cyrinex.Expertis.Business.SII.FacturasRecibidas.gipuzkoa.siiService
        gipuzkoa.Url = url
        If Not Cert Is Nothing Then
          gipuzkoa.ClientCertificates.Add(Cert)
        End If
        ServicePointManager.ServerCertificateValidationCallback = New RemoteCertificateValidationCallback(AddressOf ServerCertificateValidationCallback)
        oRes = gipuzkoa.AnulacionLRFacturasRecibidas(CType(facturasRecibidas, Cyrinex.Expertis.Business.SII.FacturasRecibidas.gipuzkoa.BajaLRFacturasRecibidas))

      Else
        Dim stacv As New Cyrinex.Expertis.Business.SII.FacturasRecibidas.siiService
        stacv.Url = url
        If Not Cert Is Nothing Then
          stacv.ClientCertificates.Add(Cert)
        End If
        oRes = stacv.AnulacionLRFacturasRecibidas(CType(facturasRecibidas, Cyrinex.Expertis.Business.SII.FacturasRecibidas.BajaLRFacturasRecibidas))
      End If

      Return oRes

    End Function

    ''' <summary>
    ''' Converts a default-type cancellation request to the regional type; for any _ref outside the
    ''' three named authorities the input object itself is returned.
    ''' </summary>
    Public Function ConvertirAnulacionFR(ByVal obj As Cyrinex.Expertis.Business.SII.FacturasRecibidas.BajaLRFacturasRecibidas) As Object
      If _ref = enumSIIHacienda.Araba Then
        Dim subc As Cyrinex.Expertis.Business.SII.FacturasRecibidas.araba.BajaLRFacturasRecibidas = General.Convertir(obj, GetType(Cyrinex.Expertis.Business.SII.FacturasRecibidas.araba.BajaLRFacturasRecibidas))
        Return subc

      ElseIf _ref = enumSIIHacienda.Bizkaia Then
        Dim subc As Cyrinex.Expertis.Business.SII.FacturasRecibidas.bizkaia.BajaLRFacturasRecibidas = General.Convertir(obj, GetType(Cyrinex.Expertis.Business.SII.FacturasRecibidas.bizkaia.BajaLRFacturasRecibidas))
        Return subc

      ElseIf _ref = enumSIIHacienda.Gipuzkoa Then
        Dim subc As Cyrinex.Expertis.Business.SII.FacturasRecibidas.gipuzkoa.BajaLRFacturasRecibidas = General.Convertir(obj, GetType(Cyrinex.Expertis.Business.SII.FacturasRecibidas.gipuzkoa.BajaLRFacturasRecibidas))
        Return subc

      Else
        Return obj
      End If
    End Function

  End Class

  ''' <summary>
  ''' Mirrors FacturasRecibidas for the CobrosEmitidos services: one sender for submission and one
  ''' for query, each with a matching Convertir method. This class has no cancellation operation.
  ''' </summary>
  Public Class CobrosEmitidos
    Inherits TratamientoHacienda

    ''' <summary>
    ''' Submits collection records. The Object payload must already be the CobrosEmitidos request
    ''' type for the branch _ref selects, normally the output of ConvertirSuministroCobros.
    ''' </summary>
    Public Function SuministroLRCobrosEmitidas(ByVal url As String, ByVal Cert As X509Certificate2, ByVal cobrosEmitidos As Object) As Object
      Dim oRes As Object = Nothing

      If _ref = enumSIIHacienda.Araba Then
        Dim araba As New Cyrinex.Expertis.Business.SII.CobrosEmitidos.araba.siiService
        araba.Url = url
        If Not Cert Is Nothing Then
          araba.ClientCertificates.Add(Cert)
        End If
        ' This sets the same process-wide ServicePointManager callback as the invoice methods, so
        ' calls from either class overwrite each other's setting.
        ServicePointManager.ServerCertificateValidationCallback = New RemoteCertificateValidationCallback(AddressOf ServerCertificateValidationCallback)
        oRes = araba.SuministroLRCobrosEmitidas(CType(cobrosEmitidos, Cyrinex.Expertis.Business.SII.CobrosEmitidos.araba.SuministroLRCobrosEmitidas))

      ElseIf _ref = enumSIIHacienda.Bizkaia Then
        Dim bizkaia As New Cyrinex.Expertis.Business.SII.CobrosEmitidos.bizkaia.siiService
        bizkaia.Url = url
        If Not Cert Is Nothing Then
          bizkaia.ClientCertificates.Add(Cert)
        End If
        oRes = bizkaia.SuministroLRCobrosEmitidas(CType(cobrosEmitidos, Cyrinex.Expertis.Business.SII.CobrosEmitidos.bizkaia.SuministroLRCobrosEmitidas))

      ElseIf _ref = enumSIIHacienda.Gipuzkoa Then
        Dim gipuzkoa As New Cyrinex.Expertis.Business.SII.CobrosEmitidos.gipuzkoa.siiService
        gipuzkoa.Url = url
        If Not Cert Is Nothing Then
          gipuzkoa.ClientCertificates.Add(Cert)
        End If
        ServicePointManager.ServerCertificateValidationCallback = New RemoteCertificateValidationCallback(AddressOf ServerCertificateValidationCallback)
        oRes = gipuzkoa.SuministroLRCobrosEmitidas(CType(cobrosEmitidos, Cyrinex.Expertis.Business.SII.CobrosEmitidos.gipuzkoa.SuministroLRCobrosEmitidas))

      Else
        ' The default proxy comes from the root CobrosEmitidos namespace; it receives the
        ' unconverted object that ConvertirSuministroCobros passes through for these _ref values.
        Dim stacv As New Cyrinex.Expertis.Business.SII.CobrosEmitidos.siiService
        stacv.Url = url
        If Not Cert Is Nothing Then
          stacv.ClientCertificates.Add(Cert)
        End If
        oRes = stacv.SuministroLRCobrosEmitidas(CType(cobrosEmitidos, Cyrinex.Expertis.Business.SII.CobrosEmitidos.SuministroLRCobrosEmitidas))
      End If

      Return oRes

    End Function

    ''' <summary>
    ''' Converts a default-type collection submission to the regional type through
    ''' General.Convertir; the Else branch returns the input as it is.
    ''' </summary>
    Public Function ConvertirSuministroCobros(ByVal obj As Cyrinex.Expertis.Business.SII.CobrosEmitidos.SuministroLRCobrosEmitidas) As Object
      If _ref = enumSIIHacienda.Araba Then
        Dim subc As Cyrinex.Expertis.Business.SII.CobrosEmitidos.araba.SuministroLRCobrosEmitidas = General.Convertir(obj, GetType(Cyrinex.Expertis.Business.SII.CobrosEmitidos.araba.SuministroLRCobrosEmitidas))
        Return subc

      ElseIf _ref = enumSIIHacienda.Bizkaia Then
        Dim subc As Cyrinex.Expertis.Business.SII.CobrosEmitidos.bizkaia.SuministroLRCobrosEmitidas = General.Convertir(obj, GetType(Cyrinex.Expertis.Business.SII.CobrosEmitidos.bizkaia.SuministroLRCobrosEmitidas))
        Return subc

      ElseIf _ref = enumSIIHacienda.Gipuzkoa Then
        Dim subc As Cyrinex.Expertis.Business.SII.CobrosEmitidos.gipuzkoa.SuministroLRCobrosEmitidas = General.Convertir(obj, GetType(Cyrinex.Expertis.Business.SII.CobrosEmitidos.gipuzkoa.SuministroLRCobrosEmitidas))
        Return subc

      Else
        Return obj
      End If
    End Function

    ''' <summary>
    ''' Queries collections with a ConsultaCobrosType request. The request should come from
    ''' ConvertirConsultaCobros on an instance with the same _ref, or the cast in the chosen branch
    ''' throws.
    ''' </summary>
    Public Function ConsultaLRCobrosEmitidas(ByVal url As String, ByVal Cert As X509Certificate2, ByVal cobrosEmitidos As Object) As Object
      Dim oRes As Object = Nothing

      If _ref = enumSIIHacienda.Araba Then
        Dim araba As New Cyrinex.Expertis.Business.SII.CobrosEmitidos.araba.siiService
        araba.Url = url
        If Not Cert Is Nothing Then
          araba.ClientCertificates.Add(Cert)
        End If
        ServicePointManager.ServerCertificateValidationCallback = New RemoteCertificateValidationCallback(AddressOf ServerCertificateValidationCallback)
        ' As with every sender here, the response is returned untyped and must be cast to the
        ' araba response type by the caller.
        oRes = araba.ConsultaLRCobrosEmitidas(CType(cobrosEmitidos, Cyrinex.Expertis.Business.SII.CobrosEmitidos.araba.ConsultaCobrosType))

      ElseIf _ref = enumSIIHacienda.Bizkaia Then
        Dim bizkaia As New Cyrinex.Expertis.Business.SII.CobrosEmitidos.bizkaia.siiService
        bizkaia.Url = url
        If Not Cert Is Nothing Then
          bizkaia.ClientCertificates.Add(Cert)
        End If
        oRes = bizkaia.ConsultaLRCobrosEmitidas(CType(cobrosEmitidos, Cyrinex.Expertis.Business.SII.CobrosEmitidos.bizkaia.ConsultaCobrosType))

      ElseIf _ref = enumSIIHacienda.Gipuzkoa Then
        Dim gipuzkoa As New Cyrinex.Expertis.Business.SII.CobrosEmitidos.gipuzkoa.siiService
        gipuzkoa.Url = url
        If Not Cert Is Nothing Then
          gipuzkoa.ClientCertificates.Add(Cert)
        End If
        ServicePointManager.ServerCertificateValidationCallback = New RemoteCertificateValidationCallback(AddressOf ServerCertificateValidationCallback)
        oRes = gipuzkoa.ConsultaLRCobrosEmitidas(CType(cobrosEmitidos, Cyrinex.Expertis.Business.SII.CobrosEmitidos.gipuzkoa.ConsultaCobrosType))

      Else
        Dim stacv As New Cyrinex.Expertis.Business.SII.CobrosEmitidos.siiService
        stacv.Url = url
        If Not Cert Is Nothing Then
          stacv.ClientCertificates.Add(Cert)
        End If
        oRes = stacv.ConsultaLRCobrosEmitidas(CType(cobrosEmitidos, Cyrinex.Expertis.Business.SII.CobrosEmitidos.ConsultaCobrosType))
      End If

      Return oRes

    End Function

    ''' <summary>
    ''' Converts a default-type collection query to the regional ConsultaCobrosType that the
    ''' matching branch of ConsultaLRCobrosEmitidas casts to.
    ''' </summary>
    Public Function ConvertirConsultaCobros(ByVal obj As Cyrinex.Expertis.Business.SII.CobrosEmitidos.ConsultaCobrosType) As Object
      If _ref = enumSIIHacienda.Araba Then
        Dim subc As Cyrinex.Expertis.Business.SII.CobrosEmitidos.araba.ConsultaCobrosType = General.Convertir(obj, GetType(Cyrinex.Expertis.Business.SII.CobrosEmitidos.araba.ConsultaCobrosType))
        Return subc

      ElseIf _ref = enumSIIHacienda.Bizkaia Then
        Dim subc As Cyrinex.Expertis.Business.SII.CobrosEmitidos.bizkaia.ConsultaCobrosType = General.Convertir(obj, GetType(Cyrinex.Expertis.Business.SII.CobrosEmitidos.bizkaia.ConsultaCobrosType))
        Return subc

      ElseIf _ref = enumSIIHacienda.Gipuzkoa Then
        Dim subc As Cyrinex.Expertis.Business.SII.CobrosEmitidos.gipuzkoa.ConsultaCobrosType = General.Convertir(obj, GetType(Cyrinex.Expertis.Business.SII.CobrosEmitidos.gipuzkoa.ConsultaCobrosType))
        Return subc

      Else
        ' Returning the same object keeps the default path free of any conversion cost and leaves
        ' the caller's instance shared with the request that gets sent.
        Return obj
      End If
    End Function

  End Class

End Namespace
