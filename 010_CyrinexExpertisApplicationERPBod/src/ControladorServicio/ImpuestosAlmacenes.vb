' Sends warehouse tax query and supply requests through generated SOAP proxies, picking the proxy
' family from conmutadorHacienda, which is inherited from TratamientoHacienda. lantegi1 selects
' the araba proxies and replaces the global certificate validation callback before the call.
' lantegi2 and lantegi3 skip the request entirely. Every other value falls through to the default
' proxies. The paired Convertir methods reshape a default-namespace entity into its araba
' counterpart only for lantegi1, so the entity's form tracks the same switch the call methods use.
Imports Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlmacenesConsulta
Imports Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlmacenesSuministro

Namespace ControladorServicio
    Public Class ImpuestosAlmacenes
        Inherits TratamientoHacienda

        ''' <summary>
        ''' A new proxy is built on every call, its Url is set from url, and Cert is added to
        ''' ClientCertificates only when supplied. With Cert as Nothing, the request carries no
        ''' client certificate.
        ''' </summary>
        Public Function ImpuestosAlmacenesConsulta(ByVal url As String, ByVal Cert As System.Security.Cryptography.X509Certificates.X509Certificate2, ByVal asientos As Object) As Object
            Dim entRetorno As Object = Nothing
            ' Worked case: with conmutadorHacienda set to lantegi2, this method performs no
            ' network request and returns Nothing. With lantegi1, the araba IESM2V1Service is
            ' used.
            If conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi1 Then
                Dim webService As New Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlmacenesConsulta.araba.IESM2V1Service
                webService.Url = url
                If Not Cert Is Nothing Then webService.ClientCertificates.Add(Cert)
                ' This assignment replaces whatever callback the process had before, and it
                ' remains active for every later HTTPS request, not just this one.
                System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
                entRetorno = webService.IESM2V1(asientos)
            ElseIf conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi2 OrElse conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi3 Then
            Else
                ' No callback assignment happens on this path, so the default proxy inherits
                ' whatever callback an earlier lantegi1 call left in place.
                Dim webService As New Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlmacenesConsulta.IESM2V1Service
                webService.Url = url
                If Not Cert Is Nothing Then webService.ClientCertificates.Add(Cert)
                entRetorno = webService.IESM2V1(asientos)
            End If
            ' Returns the proxy response as Object. It is Nothing when the lantegi2 or lantegi3
            ' branch ran.
            Return entRetorno
        End Function
        ''' <summary>
        ''' Only lantegi1 produces a converted object, which General.Convertir creates with the
        ''' araba IESM2V1Ent type. The default case returns obj unchanged, and lantegi2 or lantegi3
        ''' ends without a Return, yielding Nothing.
        ''' </summary>
        Public Function ConvertirImpuestosAlmacenesConsulta(ByVal obj As Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlmacenesConsulta.IESM2V1Ent) As Object
            If conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi1 Then
                Dim objAux As Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlmacenesConsulta.araba.IESM2V1Ent
                objAux = General.Convertir(obj, GetType(Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlmacenesConsulta.araba.IESM2V1Ent))
                Return objAux
            ElseIf conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi2 OrElse conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi3 Then
            Else
                Return obj
            End If
        End Function

        ''' <summary>
        ''' The supply counterpart of the query call, using the same three-way switch against the
        ''' IESM1V1 operation.
        ''' </summary>
        Public Function ImpuestosAlmacenesSuministro(ByVal url As String, ByVal Cert As System.Security.Cryptography.X509Certificates.X509Certificate2, ByVal asientos As Object) As Object
            Dim entRetorno As Object = Nothing
            If conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi1 Then
                Dim webService As New Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlmacenesSuministro.araba.IESM1V1Service
                webService.Url = url
                If Not Cert Is Nothing Then webService.ClientCertificates.Add(Cert)
                System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
                entRetorno = webService.IESM1V1(asientos)
            ElseIf conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi2 OrElse conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi3 Then
            Else
                Dim webService As New Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlmacenesSuministro.IESM1V1Service
                webService.Url = url
                If Not Cert Is Nothing Then webService.ClientCertificates.Add(Cert)
                entRetorno = webService.IESM1V1(asientos)
            End If
            Return entRetorno
        End Function
        ''' <summary>
        ''' Same conversion rule as the query version, applied to the IESM1V1Ent supply entity.
        ''' </summary>
        Public Function ConvertirImpuestosAlmacenesSuministro(ByVal obj As Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlmacenesSuministro.IESM1V1Ent) As Object
            If conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi1 Then
                Dim objAux As Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlmacenesSuministro.araba.IESM1V1Ent
                objAux = General.Convertir(obj, GetType(Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlmacenesSuministro.araba.IESM1V1Ent))
                Return objAux
            ElseIf conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi2 OrElse conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi3 Then
            Else
                Return obj
            End If
        End Function
    End Class
End Namespace
