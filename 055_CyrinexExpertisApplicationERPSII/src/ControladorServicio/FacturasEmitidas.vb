' Sends issued-invoice SII requests (submission, query, cancellation, and per-client queries,
' individual or grouped) through one of four SOAP proxies, chosen by the inherited Hacienda value:
' Araba, Bizkaia, Gipuzkoa, or a default proxy for every other value. The Convertir methods turn a
' request built on the default proxy types into the matching regional type through
' General.Convertir. Callers then pass that result to the matching send method, which DirectCasts
' its Object argument to the regional type for the same Hacienda. Both steps read Hacienda, so it
' has to stay unchanged between converting and sending. Each send method returns the proxy's
' response as Object, typed to the regional proxy that handled it.
Imports Cyrinex.Expertis.Business.SII
Namespace ControladorServicio
''' <summary>
''' Stateless apart from the Hacienda value inherited from TratamientoHacienda. Every method
''' re-reads it, so one instance can serve only one tax authority at a time.
''' </summary>
Public Class FacturasEmitidas
    Inherits TratamientoHacienda
    
    ''' <summary>
    ''' Submits an issued-invoice register, building a fresh proxy on each call. facturasEmitidas
    ''' must already be of the regional type for the current Hacienda, normally the output of
    ''' ConvertirSuministroFE. For example, with Hacienda = Bizkaia, a default-typed request that
    ''' was never converted fails the cast with InvalidCastException before any network call.
    ''' </summary>
    Public Function SuministroLRFacturasEmitidas(ByVal url As String, ByVal Cert As System.Security.Cryptography.X509Certificates.X509Certificate2, ByVal facturasEmitidas As Object) As Object
        ' Every branch assigns res from the proxy call, so Nothing is returned only when the proxy
        ' itself returns Nothing.
        Dim res As Object = Nothing
        If Me.Hacienda = enumSIIHacienda.Araba Then
            Dim serv As New Business.SII.FacturasEmitidas.araba.siiService
            serv.Url = url
            ' With no certificate supplied, the request goes out without a client certificate and
            ' the proxy call runs anyway; any rejection surfaces from the service call.
            If Not Cert Is Nothing Then
                serv.ClientCertificates.Add(Cert)
            End If
            ' ServicePointManager.ServerCertificateValidationCallback is a static, process-wide
            ' setting. Once this line runs, it applies to every later HTTPS connection in the
            ' process, including the Bizkaia and default branches, which do not set it themselves.
            System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
            ' DirectCast does no conversion: the argument must already be exactly this araba type,
            ' or Nothing, which passes the cast and reaches the proxy.
            res = serv.SuministroLRFacturasEmitidas(DirectCast(facturasEmitidas, Business.SII.FacturasEmitidas.araba.SuministroLRFacturasEmitidas))
        ElseIf Hacienda = enumSIIHacienda.Bizkaia Then
            ' The Bizkaia branch leaves the server certificate callback as it is, so validation
            ' follows whatever callback the process last installed.
            Dim serv As New Business.SII.FacturasEmitidas.bizkaia.siiService
            serv.Url = url
            If Not Cert Is Nothing Then
                serv.ClientCertificates.Add(Cert)
            End If
            res = serv.SuministroLRFacturasEmitidas(DirectCast(facturasEmitidas, Business.SII.FacturasEmitidas.bizkaia.SuministroLRFacturasEmitidas))
        ElseIf Hacienda = enumSIIHacienda.Gipuzkoa Then
            Dim serv As New Business.SII.FacturasEmitidas.gipuzkoa.siiService
            serv.Url = url
            If Not Cert Is Nothing Then
                serv.ClientCertificates.Add(Cert)
            End If
            System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
            res = serv.SuministroLRFacturasEmitidas(DirectCast(facturasEmitidas, Business.SII.FacturasEmitidas.gipuzkoa.SuministroLRFacturasEmitidas))
        Else
            ' The Else branch covers any Hacienda value other than the three regional ones, and
            ' uses the unprefixed proxy and request types.
            Dim serv As New Business.SII.FacturasEmitidas.siiService
            serv.Url = url
            If Not Cert Is Nothing Then
                serv.ClientCertificates.Add(Cert)
            End If
            res = serv.SuministroLRFacturasEmitidas(DirectCast(facturasEmitidas, Business.SII.FacturasEmitidas.SuministroLRFacturasEmitidas))
        End If
        Return res
    End Function
    ''' <summary>
    ''' Maps a default-typed submission request to the regional type for the current Hacienda. The
    ''' result feeds SuministroLRFacturasEmitidas. General.Convertir receives the target Type and is
    ''' expected to return an instance of it, and the DirectCast enforces that.
    ''' </summary>
    Public Function ConvertirSuministroFE(ByVal obj As Business.SII.FacturasEmitidas.SuministroLRFacturasEmitidas) As Object
        If Me.Hacienda = enumSIIHacienda.Araba Then
            Dim x As Business.SII.FacturasEmitidas.araba.SuministroLRFacturasEmitidas
            x = DirectCast(General.Convertir(obj, GetType(Business.SII.FacturasEmitidas.araba.SuministroLRFacturasEmitidas)), Business.SII.FacturasEmitidas.araba.SuministroLRFacturasEmitidas)
            Return x
        ElseIf Hacienda = enumSIIHacienda.Bizkaia Then
            Dim x As Business.SII.FacturasEmitidas.bizkaia.SuministroLRFacturasEmitidas
            x = DirectCast(General.Convertir(obj, GetType(Business.SII.FacturasEmitidas.bizkaia.SuministroLRFacturasEmitidas)), Business.SII.FacturasEmitidas.bizkaia.SuministroLRFacturasEmitidas)
            Return x
        ElseIf Hacienda = enumSIIHacienda.Gipuzkoa Then
            Dim x As Business.SII.FacturasEmitidas.gipuzkoa.SuministroLRFacturasEmitidas
            x = DirectCast(General.Convertir(obj, GetType(Business.SII.FacturasEmitidas.gipuzkoa.SuministroLRFacturasEmitidas)), Business.SII.FacturasEmitidas.gipuzkoa.SuministroLRFacturasEmitidas)
            Return x
        End If
        ' Reached for any Hacienda outside the three regions. The default-typed object comes back
        ' unchanged, which is exactly the type the Else branch of SuministroLRFacturasEmitidas
        ' casts to, so convert-then-send works for every Hacienda value.
        Return obj
    End Function
    ''' <summary>
    ''' Sends an issued-invoice query through the same per-region dispatch as the submission. It
    ''' expects an LRConsultaEmitidasType of the current region, normally produced by
    ''' ConvertirConsultaFE, and returns the proxy's query response as Object.
    ''' </summary>
    Public Function ConsultaLRFacturasEmitidas(ByVal url As String, ByVal Cert As System.Security.Cryptography.X509Certificates.X509Certificate2, ByVal facturasEmitidas As Object) As Object
        Dim res As Object = Nothing
        If Me.Hacienda = enumSIIHacienda.Araba Then
            Dim serv As New Business.SII.FacturasEmitidas.araba.siiService
            serv.Url = url
            If Not Cert Is Nothing Then
                serv.ClientCertificates.Add(Cert)
            End If
            ' Same process-wide callback assignment as in the submission path. Any query made
            ' first under Araba or Gipuzkoa also affects later Bizkaia or default calls.
            System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
            res = serv.ConsultaLRFacturasEmitidas(DirectCast(facturasEmitidas, Business.SII.FacturasEmitidas.araba.LRConsultaEmitidasType))
        ElseIf Hacienda = enumSIIHacienda.Bizkaia Then
            Dim serv As New Business.SII.FacturasEmitidas.bizkaia.siiService
            serv.Url = url
            If Not Cert Is Nothing Then
                serv.ClientCertificates.Add(Cert)
            End If
            res = serv.ConsultaLRFacturasEmitidas(DirectCast(facturasEmitidas, Business.SII.FacturasEmitidas.bizkaia.LRConsultaEmitidasType))
        ElseIf Hacienda = enumSIIHacienda.Gipuzkoa Then
            Dim serv As New Business.SII.FacturasEmitidas.gipuzkoa.siiService
            serv.Url = url
            If Not Cert Is Nothing Then
                serv.ClientCertificates.Add(Cert)
            End If
            System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
            res = serv.ConsultaLRFacturasEmitidas(DirectCast(facturasEmitidas, Business.SII.FacturasEmitidas.gipuzkoa.LRConsultaEmitidasType))
        Else
            Dim serv As New Business.SII.FacturasEmitidas.siiService
            serv.Url = url
            If Not Cert Is Nothing Then
                serv.ClientCertificates.Add(Cert)
            End If
            res = serv.ConsultaLRFacturasEmitidas(DirectCast(facturasEmitidas, Business.SII.FacturasEmitidas.LRConsultaEmitidasType))
        End If
        Return res
    End Function
    ''' <summary>
    ''' Pairs with ConsultaLRFacturasEmitidas. It converts a default LRConsultaEmitidasType into the
    ''' araba, bizkaia or gipuzkoa variant, and returns the input unchanged for any other Hacienda.
    ''' </summary>
    Public Function ConvertirConsultaFE(ByVal obj As Business.SII.FacturasEmitidas.LRConsultaEmitidasType) As Object
        If Me.Hacienda = enumSIIHacienda.Araba Then
            Dim x As Business.SII.FacturasEmitidas.araba.LRConsultaEmitidasType
            x = DirectCast(General.Convertir(obj, GetType(Business.SII.FacturasEmitidas.araba.LRConsultaEmitidasType)), Business.SII.FacturasEmitidas.araba.LRConsultaEmitidasType)
            Return x
        ElseIf Hacienda = enumSIIHacienda.Bizkaia Then
            Dim x As Business.SII.FacturasEmitidas.bizkaia.LRConsultaEmitidasType
            x = DirectCast(General.Convertir(obj, GetType(Business.SII.FacturasEmitidas.bizkaia.LRConsultaEmitidasType)), Business.SII.FacturasEmitidas.bizkaia.LRConsultaEmitidasType)
            Return x
        ElseIf Hacienda = enumSIIHacienda.Gipuzkoa Then
            Dim x As Business.SII.FacturasEmitidas.gipuzkoa.LRConsultaEmitidasType
            x = DirectCast(General.Convertir(obj, GetType(Business.SII.FacturasEmitidas.gipuzkoa.LRConsultaEmitidasType)), Business.SII.FacturasEmitidas.gipuzkoa.LRConsultaEmitidasType)
            Return x
        End If
        ' The unchanged default object matches the default-branch cast in
        ' ConsultaLRFacturasEmitidas.
        Return obj
    End Function

    ''' <summary>
    ''' Sends a cancellation (BajaLRFacturasEmitidas) through the proxy's
    ''' AnulacionLRFacturasEmitidas operation. The argument must be the regional Baja type for the
    ''' current Hacienda, as produced by ConvertirAnulacionFE.
    ''' </summary>
    Public Function AnulacionLRFacturasEmitidas(ByVal url As String, ByVal Cert As System.Security.Cryptography.X509Certificates.X509Certificate2, ByVal facturasEmitidas As Object) As Object
        Dim res As Object = Nothing
        If Me.Hacienda = enumSIIHacienda.Araba Then
            Dim serv As New Business.SII.FacturasEmitidas.araba.siiService
            serv.Url = url
            If Not Cert Is Nothing Then
                serv.ClientCertificates.Add(Cert)
            End If
            System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
            ' A wrong concrete type throws InvalidCastException here, after the callback has
            ' already been replaced and before any request is sent.
            res = serv.AnulacionLRFacturasEmitidas(DirectCast(facturasEmitidas, Business.SII.FacturasEmitidas.araba.BajaLRFacturasEmitidas))
        ElseIf Hacienda = enumSIIHacienda.Bizkaia Then
            Dim serv As New Business.SII.FacturasEmitidas.bizkaia.siiService
            serv.Url = url
            If Not Cert Is Nothing Then
                serv.ClientCertificates.Add(Cert)
            End If

            res = serv.AnulacionLRFacturasEmitidas(DirectCast(facturasEmitidas, Business.SII.FacturasEmitidas.bizkaia.BajaLRFacturasEmitidas))
        ElseIf Hacienda = enumSIIHacienda.Gipuzkoa Then
            Dim serv As New Business.SII.FacturasEmitidas.gipuzkoa.siiService
            serv.Url = url
            If Not Cert Is Nothing Then
                serv.ClientCertificates.Add(Cert)
            End If
            System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
            res = serv.AnulacionLRFacturasEmitidas(DirectCast(facturasEmitidas, Business.SII.FacturasEmitidas.gipuzkoa.BajaLRFacturasEmitidas))
        Else
            Dim serv As New Business.SII.FacturasEmitidas.siiService
            serv.Url = url
            If Not Cert Is Nothing Then
                serv.ClientCertificates.Add(Cert)
            End If
            res = serv.AnulacionLRFacturasEmitidas(DirectCast(facturasEmitidas, Business.SII.FacturasEmitidas.BajaLRFacturasEmitidas))
        End If
        Return res
    End Function
    ''' <summary>
    ''' Converts a default cancellation request into the regional type for the current Hacienda, for
    ''' use with AnulacionLRFacturasEmitidas. Outside the three regions it returns the input as is.
    ''' </summary>
    Public Function ConvertirAnulacionFE(ByVal obj As Business.SII.FacturasEmitidas.BajaLRFacturasEmitidas) As Object
        If Me.Hacienda = enumSIIHacienda.Araba Then
            Dim x As Business.SII.FacturasEmitidas.araba.BajaLRFacturasEmitidas
            x = DirectCast(General.Convertir(obj, GetType(Business.SII.FacturasEmitidas.araba.BajaLRFacturasEmitidas)), Business.SII.FacturasEmitidas.araba.BajaLRFacturasEmitidas)
            Return x
        ElseIf Hacienda = enumSIIHacienda.Bizkaia Then
            Dim x As Business.SII.FacturasEmitidas.bizkaia.BajaLRFacturasEmitidas
            x = DirectCast(General.Convertir(obj, GetType(Business.SII.FacturasEmitidas.bizkaia.BajaLRFacturasEmitidas)), Business.SII.FacturasEmitidas.bizkaia.BajaLRFacturasEmitidas)
            Return x
        ElseIf Hacienda = enumSIIHacienda.Gipuzkoa Then
            Dim x As Business.SII.FacturasEmitidas.gipuzkoa.BajaLRFacturasEmitidas
            x = DirectCast(General.Convertir(obj, GetType(Business.SII.FacturasEmitidas.gipuzkoa.BajaLRFacturasEmitidas)), Business.SII.FacturasEmitidas.gipuzkoa.BajaLRFacturasEmitidas)
            Return x
        End If
        Return obj
    End Function
    ''' <summary>
    ''' Converts a default per-client informed-invoices query into its regional type, for
    ''' ConsultaLRFacturasEmitidasCliente. Any other Hacienda value gets the original object back.
    ''' </summary>
    Public Function ConvertirConsultaFECliente(ByVal obj As Business.SII.FacturasEmitidas.ConsultaLRFactInformadasClienteType) As Object
        If Me.Hacienda = enumSIIHacienda.Araba Then
            Dim x As Business.SII.FacturasEmitidas.araba.ConsultaLRFactInformadasClienteType
            x = DirectCast(General.Convertir(obj, GetType(Business.SII.FacturasEmitidas.araba.ConsultaLRFactInformadasClienteType)), Business.SII.FacturasEmitidas.araba.ConsultaLRFactInformadasClienteType)
            Return x
        ElseIf Hacienda = enumSIIHacienda.Bizkaia Then
            Dim x As Business.SII.FacturasEmitidas.bizkaia.ConsultaLRFactInformadasClienteType
            x = DirectCast(General.Convertir(obj, GetType(Business.SII.FacturasEmitidas.bizkaia.ConsultaLRFactInformadasClienteType)), Business.SII.FacturasEmitidas.bizkaia.ConsultaLRFactInformadasClienteType)
            Return x
        ElseIf Hacienda = enumSIIHacienda.Gipuzkoa Then
            Dim x As Business.SII.FacturasEmitidas.gipuzkoa.ConsultaLRFactInformadasClienteType
            x = DirectCast(General.Convertir(obj, GetType(Business.SII.FacturasEmitidas.gipuzkoa.ConsultaLRFactInformadasClienteType)), Business.SII.FacturasEmitidas.gipuzkoa.ConsultaLRFactInformadasClienteType)
            Return x
        End If
        Return obj
    End Function
    ''' <summary>
    ''' Grouped counterpart of ConvertirConsultaFECliente, producing the regional
    ''' ConsultaLRFactInformadasAgrupadasClienteType used by ConsultaLRFacturasEmitidasClienteAgr.
    ''' </summary>
    Public Function ConvertirConsultaFEClienteAgr(ByVal obj As Business.SII.FacturasEmitidas.ConsultaLRFactInformadasAgrupadasClienteType) As Object
        If Me.Hacienda = enumSIIHacienda.Araba Then
            Dim x As Business.SII.FacturasEmitidas.araba.ConsultaLRFactInformadasAgrupadasClienteType
            x = DirectCast(General.Convertir(obj, GetType(Business.SII.FacturasEmitidas.araba.ConsultaLRFactInformadasAgrupadasClienteType)), Business.SII.FacturasEmitidas.araba.ConsultaLRFactInformadasAgrupadasClienteType)
            Return x
        ElseIf Hacienda = enumSIIHacienda.Bizkaia Then
            Dim x As Business.SII.FacturasEmitidas.bizkaia.ConsultaLRFactInformadasAgrupadasClienteType
            x = DirectCast(General.Convertir(obj, GetType(Business.SII.FacturasEmitidas.bizkaia.ConsultaLRFactInformadasAgrupadasClienteType)), Business.SII.FacturasEmitidas.bizkaia.ConsultaLRFactInformadasAgrupadasClienteType)
            Return x
        ElseIf Hacienda = enumSIIHacienda.Gipuzkoa Then
            Dim x As Business.SII.FacturasEmitidas.gipuzkoa.ConsultaLRFactInformadasAgrupadasClienteType
            x = DirectCast(General.Convertir(obj, GetType(Business.SII.FacturasEmitidas.gipuzkoa.ConsultaLRFactInformadasAgrupadasClienteType)), Business.SII.FacturasEmitidas.gipuzkoa.ConsultaLRFactInformadasAgrupadasClienteType)
            Return x
        End If
        ' Unchanged input for non-regional Hacienda values, matching the default proxy type cast
        ' in the grouped client query.
        Return obj
    End Function

    ''' <summary>
    ''' Public name differs from the proxy operation it calls, ConsultaLRFactInformadasCliente.
    ''' Input is the regional ConsultaLRFactInformadasClienteType from ConvertirConsultaFECliente,
    ''' and the result is that proxy's response as Object.
    ''' </summary>
    Public Function ConsultaLRFacturasEmitidasCliente(ByVal url As String, ByVal Cert As System.Security.Cryptography.X509Certificates.X509Certificate2, ByVal facturasEmitidas As Object) As Object
        Dim res As Object = Nothing
        If Me.Hacienda = enumSIIHacienda.Araba Then
            Dim serv As New Business.SII.FacturasEmitidas.araba.siiService
            serv.Url = url
            If Not Cert Is Nothing Then
                serv.ClientCertificates.Add(Cert)
            End If
            System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
            ' Araba reaches the client query through its own proxy class. A request converted for
            ' another region, e.g. the gipuzkoa type, fails this cast even though the two types
            ' look alike.
            res = serv.ConsultaLRFactInformadasCliente(DirectCast(facturasEmitidas, Business.SII.FacturasEmitidas.araba.ConsultaLRFactInformadasClienteType))
        ElseIf Hacienda = enumSIIHacienda.Bizkaia Then
            Dim serv As New Business.SII.FacturasEmitidas.bizkaia.siiService
            serv.Url = url
            If Not Cert Is Nothing Then
                serv.ClientCertificates.Add(Cert)
            End If
            res = serv.ConsultaLRFactInformadasCliente(DirectCast(facturasEmitidas, Business.SII.FacturasEmitidas.bizkaia.ConsultaLRFactInformadasClienteType))
        ElseIf Hacienda = enumSIIHacienda.Gipuzkoa Then
            Dim serv As New Business.SII.FacturasEmitidas.gipuzkoa.siiService
            serv.Url = url
            If Not Cert Is Nothing Then
                serv.ClientCertificates.Add(Cert)
            End If
            System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
            res = serv.ConsultaLRFactInformadasCliente(DirectCast(facturasEmitidas, Business.SII.FacturasEmitidas.gipuzkoa.ConsultaLRFactInformadasClienteType))
        Else
            Dim serv As New Business.SII.FacturasEmitidas.siiService
            serv.Url = url
            If Not Cert Is Nothing Then
                serv.ClientCertificates.Add(Cert)
            End If
            ' The default proxy gets the unconverted default type, which
            ' ConvertirConsultaFECliente returns unchanged for this Hacienda.
            res = serv.ConsultaLRFactInformadasCliente(DirectCast(facturasEmitidas, Business.SII.FacturasEmitidas.ConsultaLRFactInformadasClienteType))
        End If
        Return res
    End Function
    ''' <summary>
    ''' Grouped per-client query, dispatched exactly like the individual one but calling
    ''' ConsultaLRFactInformadasAgrupadasCliente. Input comes from ConvertirConsultaFEClienteAgr for
    ''' the same Hacienda value.
    ''' </summary>
    Public Function ConsultaLRFacturasEmitidasClienteAgr(ByVal url As String, ByVal Cert As System.Security.Cryptography.X509Certificates.X509Certificate2, ByVal facturasEmitidas As Object) As Object
        Dim res As Object = Nothing
        If Me.Hacienda = enumSIIHacienda.Araba Then
            Dim serv As New Business.SII.FacturasEmitidas.araba.siiService
            serv.Url = url
            If Not Cert Is Nothing Then
                serv.ClientCertificates.Add(Cert)
            End If
            System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
            res = serv.ConsultaLRFactInformadasAgrupadasCliente(DirectCast(facturasEmitidas, Business.SII.FacturasEmitidas.araba.ConsultaLRFactInformadasAgrupadasClienteType))
        ElseIf Hacienda = enumSIIHacienda.Bizkaia Then
            Dim serv As New Business.SII.FacturasEmitidas.bizkaia.siiService
            serv.Url = url
            If Not Cert Is Nothing Then
                serv.ClientCertificates.Add(Cert)
            End If
            res = serv.ConsultaLRFactInformadasAgrupadasCliente(DirectCast(facturasEmitidas, Business.SII.FacturasEmitidas.bizkaia.ConsultaLRFactInformadasAgrupadasClienteType))
        ElseIf Hacienda = enumSIIHacienda.Gipuzkoa Then
            Dim serv As New Business.SII.FacturasEmitidas.gipuzkoa.siiService
            serv.Url = url
            If Not Cert Is Nothing Then
                serv.ClientCertificates.Add(Cert)
            End If
            ' As in every Gipuzkoa branch, the static callback is set again before the call.
            ' Repeated assignments replace the previous delegate rather than adding to it.
            System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
            res = serv.ConsultaLRFactInformadasAgrupadasCliente(DirectCast(facturasEmitidas, Business.SII.FacturasEmitidas.gipuzkoa.ConsultaLRFactInformadasAgrupadasClienteType))
        Else
            Dim serv As New Business.SII.FacturasEmitidas.siiService
            serv.Url = url
            If Not Cert Is Nothing Then
                serv.ClientCertificates.Add(Cert)
            End If
            ' The default branch does not touch the certificate callback, so it relies on whatever
            ' the process has in place at call time.
            res = serv.ConsultaLRFactInformadasAgrupadasCliente(DirectCast(facturasEmitidas, Business.SII.FacturasEmitidas.ConsultaLRFactInformadasAgrupadasClienteType))
        End If
        Return res
    End Function
End Class
End Namespace
