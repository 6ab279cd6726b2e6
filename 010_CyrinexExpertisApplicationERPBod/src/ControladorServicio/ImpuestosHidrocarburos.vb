' Issues hydrocarbon tax query and supply requests to a SOAP endpoint whose proxy class depends on
' the inherited conmutadorHacienda value. For lantegi1 it uses the araba proxies and sets the
' shared ServicePointManager certificate callback. lantegi2 and lantegi3 produce no request and a
' Nothing result. Any other value goes through the default proxies. The Convertir methods
' translate a default-namespace entity into the araba type for lantegi1 and return it as is for
' the default case, matching the proxy each call method would pick.
Imports Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosHidrocarburosConsulta
Imports Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosHidrocarburosSuministro

Namespace ControladorServicio
Public Class ImpuestosHidrocarburos
    Inherits TratamientoHacienda

    ''' <summary>
    ''' The url and optional Cert are applied to a newly created proxy, and asientos is forwarded as
    ''' Object. Its type is therefore checked only when the proxy method runs.
    ''' </summary>
    Public Function ImpuestosHidrocarburosConsulta(ByVal url As String, ByVal Cert As System.Security.Cryptography.X509Certificates.X509Certificate2, ByVal asientos As Object) As Object
        Dim entRetorno As Object = Nothing
        ' Example: conmutadorHacienda equal to lantegi3 skips both proxy branches, so the method
        ' returns Nothing without contacting any service.
        If conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi1 Then
            Dim webService As New Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosHidrocarburosConsulta.araba.IESH2V1Service
            webService.Url = url
            If Not Cert Is Nothing Then webService.ClientCertificates.Add(Cert)
            ' The callback is a static, process-wide setting. Setting it here also affects HTTPS
            ' calls made afterwards elsewhere, including calls through the default branch.
            System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
            entRetorno = webService.IESH2V1(asientos)
        ElseIf conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi2 OrElse conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi3 Then
        Else
            ' The default proxy gets url and Cert the same way, but this path does not touch the
            ' certificate callback.
            Dim webService As New Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosHidrocarburosConsulta.IESH2V1Service
            webService.Url = url
            If Not Cert Is Nothing Then webService.ClientCertificates.Add(Cert)
            entRetorno = webService.IESH2V1(asientos)
        End If
        ' Nothing whenever the empty lantegi2 or lantegi3 branch was taken.
        Return entRetorno
    End Function
    ''' <summary>
    ''' Under lantegi1, General.Convertir produces an araba IESH2V1Ent from obj. The default case
    ''' returns obj unchanged. lantegi2 and lantegi3 reach the end without a Return, so the result
    ''' is Nothing.
    ''' </summary>
    Public Function ConvertirImpuestosHidrocarburosConsulta(ByVal obj As Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosHidrocarburosConsulta.IESH2V1Ent) As Object
        If conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi1 Then
            Dim objAux As Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosHidrocarburosConsulta.araba.IESH2V1Ent
            objAux = General.Convertir(obj, GetType(Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosHidrocarburosConsulta.araba.IESH2V1Ent))
            Return objAux
        ElseIf conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi2 OrElse conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi3 Then
        Else
            Return obj
        End If
    End Function

    ''' <summary>
    ''' Mirrors the query call for the IESH1V1 supply operation, including the global callback
    ''' assignment under lantegi1.
    ''' </summary>
    Public Function ImpuestosHidrocarburosSuministro(ByVal url As String, ByVal Cert As System.Security.Cryptography.X509Certificates.X509Certificate2, ByVal asientos As Object) As Object
        Dim entRetorno As Object = Nothing
        If conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi1 Then
            Dim webService As New Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosHidrocarburosSuministro.araba.IESH1V1Service
            webService.Url = url
            If Not Cert Is Nothing Then webService.ClientCertificates.Add(Cert)
            System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
            entRetorno = webService.IESH1V1(asientos)
        ElseIf conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi2 OrElse conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi3 Then
        Else
            Dim webService As New Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosHidrocarburosSuministro.IESH1V1Service
            webService.Url = url
            If Not Cert Is Nothing Then webService.ClientCertificates.Add(Cert)
            entRetorno = webService.IESH1V1(asientos)
        End If
        Return entRetorno
    End Function
    ''' <summary>
    ''' Applies the same rule as the query conversion to the IESH1V1Ent supply entity.
    ''' </summary>
    Public Function ConvertirImpuestosHidrocarburosSuministro(ByVal obj As Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosHidrocarburosSuministro.IESH1V1Ent) As Object
        If conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi1 Then
            Dim objAux As Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosHidrocarburosSuministro.araba.IESH1V1Ent
            objAux = General.Convertir(obj, GetType(Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosHidrocarburosSuministro.araba.IESH1V1Ent))
            Return objAux
        ElseIf conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi2 OrElse conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi3 Then
        Else
            Return obj
        End If
    End Function
End Class
End Namespace
