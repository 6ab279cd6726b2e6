' Wraps the alcohol query and supply web service calls, choosing a proxy class for each call from
' the inherited conmutadorHacienda switch. Under lantegi1 the araba proxy is used and a
' process-wide server certificate callback is installed. Under lantegi2 and lantegi3 no request is
' made and the result is Nothing. Any other value uses the default proxy. The two Convertir
' methods mirror that choice: under lantegi1 they map a default-namespace entity to the araba
' entity type, and otherwise they hand it back unchanged.
Imports Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlcoholConsulta
Imports Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlcoholSuministro

Namespace ControladorServicio
    Public Class ImpuestosAlcohol
        Inherits TratamientoHacienda

        ''' <summary>
        ''' Each call builds a fresh proxy, points it at url and attaches Cert only when it is not
        ''' Nothing. Because asientos is typed Object, an entity of the wrong type surfaces only at
        ''' run time, when the proxy method is invoked.
        ''' </summary>
        Public Function ImpuestosAlcoholConsulta(ByVal url As String, ByVal Cert As System.Security.Cryptography.X509Certificates.X509Certificate2, ByVal asientos As Object) As Object
            Dim entRetorno As Object = Nothing
            If conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi1 Then
                Dim webService As New Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlcoholConsulta.araba.IESA2V1Service
                webService.Url = url
                If Not Cert Is Nothing Then webService.ClientCertificates.Add(Cert)
                ' ServicePointManager's callback is shared by the whole process and stays assigned
                ' after this method returns, so later HTTPS requests made by any code also go
                ' through it.
                System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
                entRetorno = webService.IESA2V1(asientos)
            ElseIf conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi2 OrElse conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi3 Then
            Else
                ' This branch sets no callback of its own, so any callback installed by an earlier
                ' lantegi1 call is still in effect here.
                Dim webService As New Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlcoholConsulta.IESA2V1Service
                webService.Url = url
                If Not Cert Is Nothing Then webService.ClientCertificates.Add(Cert)
                entRetorno = webService.IESA2V1(asientos)
            End If
            ' Still Nothing for lantegi2 and lantegi3, whose branch is empty.
            Return entRetorno
        End Function
        ''' <summary>
        ''' Under lantegi1 this returns the araba copy obtained from General.Convertir, and in the
        ''' default case obj itself. For lantegi2 and lantegi3 no Return runs, so the Object result
        ''' is Nothing.
        ''' </summary>
        Public Function ConvertirImpuestosAlcoholConsulta(ByVal obj As Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlcoholConsulta.IESA2V1Ent) As Object
            If conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi1 Then
                Dim objAux As Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlcoholConsulta.araba.IESA2V1Ent
                objAux = General.Convertir(obj, GetType(Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlcoholConsulta.araba.IESA2V1Ent))
                Return objAux
            ElseIf conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi2 OrElse conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi3 Then
            Else
                Return obj
            End If
        End Function

        ''' <summary>
        ''' Follows the same switch and proxy handling as the query method, but targets the IESA1V1
        ''' supply operation.
        ''' </summary>
        Public Function ImpuestosAlcoholSuministro(ByVal url As String, ByVal Cert As System.Security.Cryptography.X509Certificates.X509Certificate2, ByVal asientos As Object) As Object
            Dim entRetorno As Object = Nothing
            If conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi1 Then
                Dim webService As New Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlcoholSuministro.araba.IESA1V1Service
                webService.Url = url
                If Not Cert Is Nothing Then webService.ClientCertificates.Add(Cert)
                System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
                entRetorno = webService.IESA1V1(asientos)
            ElseIf conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi2 OrElse conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi3 Then
            Else
                Dim webService As New Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlcoholSuministro.IESA1V1Service
                webService.Url = url
                If Not Cert Is Nothing Then webService.ClientCertificates.Add(Cert)
                entRetorno = webService.IESA1V1(asientos)
            End If
            Return entRetorno
        End Function
        ''' <summary>
        ''' Counterpart of ConvertirImpuestosAlcoholConsulta for the supply entity, with the same
        ''' Nothing result under lantegi2 and lantegi3.
        ''' </summary>
        Public Function ConvertirImpuestosAlcoholSuministro(ByVal obj As Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlcoholSuministro.IESA1V1Ent) As Object
            If conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi1 Then
                Dim objAux As Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlcoholSuministro.araba.IESA1V1Ent
                objAux = General.Convertir(obj, GetType(Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlcoholSuministro.araba.IESA1V1Ent))
                Return objAux
            ElseIf conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi2 OrElse conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi3 Then
            Else
                Return obj
            End If
        End Function
    End Class
End Namespace
