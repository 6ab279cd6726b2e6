' Calls the tobacco tax query and supply web services, with the inherited conmutadorHacienda
' switch deciding the proxy. lantegi1 uses the araba proxies and first installs a process-wide
' server certificate callback. lantegi2 and lantegi3 make no request and give back Nothing. All
' remaining values use the default proxies. The two Convertir methods turn a default-namespace
' entity into the araba entity type under lantegi1 and return it untouched in the default case,
' following the same switch.
Imports Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosTabacoConsulta
Imports Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosTabacoSuministro

Namespace ControladorServicio
Public Class ImpuestosTabaco
    Inherits TratamientoHacienda

    ''' <summary>
    ''' Creates a new proxy for each request, sets its Url and adds Cert only if it is not Nothing.
    ''' Because asientos is passed as Object, a wrong entity type fails only at run time.
    ''' </summary>
    Public Function ImpuestosTabacoConsulta(ByVal url As String, ByVal Cert As System.Security.Cryptography.X509Certificates.X509Certificate2, ByVal asientos As Object) As Object
        Dim entRetorno As Object = Nothing
        ' Example: with lantegi1 the request goes through the araba IEST2V1Service. With lantegi2
        ' nothing is sent and the method returns Nothing.
        If conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi1 Then
            Dim webService As New Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosTabacoConsulta.araba.IEST2V1Service
            webService.Url = url
            If Not Cert Is Nothing Then webService.ClientCertificates.Add(Cert)
            ' Because ServicePointManager holds a single static callback, this assignment persists
            ' for the whole process and governs later HTTPS requests from any caller.
            System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
            entRetorno = webService.IEST2V1(asientos)
        ElseIf conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi2 OrElse conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi3 Then
        Else
            ' This default-proxy path leaves the certificate callback as it was, including one set
            ' by an earlier lantegi1 call.
            Dim webService As New Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosTabacoConsulta.IEST2V1Service
            webService.Url = url
            If Not Cert Is Nothing Then webService.ClientCertificates.Add(Cert)
            entRetorno = webService.IEST2V1(asientos)
        End If
        ' Nothing when lantegi2 or lantegi3 was selected.
        Return entRetorno
    End Function
    ''' <summary>
    ''' Under lantegi1, General.Convertir builds an araba IEST2V1Ent from obj. The default case
    ''' returns obj itself. lantegi2 and lantegi3 leave the function without a Return, so the caller
    ''' receives Nothing.
    ''' </summary>
    Public Function ConvertirImpuestosTabacoConsulta(ByVal obj As Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosTabacoConsulta.IEST2V1Ent) As Object
        If conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi1 Then
            Dim objAux As Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosTabacoConsulta.araba.IEST2V1Ent
            objAux = General.Convertir(obj, GetType(Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosTabacoConsulta.araba.IEST2V1Ent))
            Return objAux
        ElseIf conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi2 OrElse conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi3 Then
        Else
            Return obj
        End If
    End Function

    ''' <summary>
    ''' Handles the IEST1V1 supply operation the same way the query method handles IEST2V1.
    ''' </summary>
    Public Function ImpuestosTabacoSuministro(ByVal url As String, ByVal Cert As System.Security.Cryptography.X509Certificates.X509Certificate2, ByVal asientos As Object) As Object
        Dim entRetorno As Object = Nothing
        If conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi1 Then
            Dim webService As New Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosTabacoSuministro.araba.IEST1V1Service
            webService.Url = url
            If Not Cert Is Nothing Then webService.ClientCertificates.Add(Cert)
            System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
            entRetorno = webService.IEST1V1(asientos)
        ElseIf conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi2 OrElse conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi3 Then
        Else
            Dim webService As New Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosTabacoSuministro.IEST1V1Service
            webService.Url = url
            If Not Cert Is Nothing Then webService.ClientCertificates.Add(Cert)
            entRetorno = webService.IEST1V1(asientos)
        End If
        Return entRetorno
    End Function
    ''' <summary>
    ''' Uses the same conversion rule as the query version, applied to the IEST1V1Ent supply entity.
    ''' </summary>
    Public Function ConvertirImpuestosTabacoSuministro(ByVal obj As Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosTabacoSuministro.IEST1V1Ent) As Object
        If conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi1 Then
            Dim objAux As Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosTabacoSuministro.araba.IEST1V1Ent
            objAux = General.Convertir(obj, GetType(Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosTabacoSuministro.araba.IEST1V1Ent))
            Return objAux
        ElseIf conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi2 OrElse conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi3 Then
        Else
            Return obj
        End If
    End Function
End Class
End Namespace
