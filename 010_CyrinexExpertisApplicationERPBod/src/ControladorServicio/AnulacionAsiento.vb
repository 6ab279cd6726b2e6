Namespace ControladorServicio

    ''' <summary>
    ''' Service switch of the cancellation of entries (IESX4V1), as the other switches do for their
    ''' services: the state agency's contract, or Araba's for lantegi1.
    ''' </summary>
    Public Class AnulacionAsiento
        Inherits TratamientoHacienda

        Public Function AnulacionAsiento(ByVal url As String, ByVal Cert As System.Security.Cryptography.X509Certificates.X509Certificate2, ByVal asientos As Object) As Object
            If conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi1 Then
                Dim webService As New Cyrinex.Expertis.Business.BodegaSilicie.AnulacionAsiento.araba.IESX4V1Service
                webService.Url = url
                If Not Cert Is Nothing Then webService.ClientCertificates.Add(Cert)
                System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ServerCertificateValidationCallback
                Return webService.IESX4V1(asientos)
            End If
            Dim servicio As New Cyrinex.Expertis.Business.BodegaSilicie.AnulacionAsiento.IESX4V1Service
            servicio.Url = url
            If Not Cert Is Nothing Then servicio.ClientCertificates.Add(Cert)
            Return servicio.IESX4V1(asientos)
        End Function

        Public Function ConvertirAnulacionAsiento(ByVal obj As Cyrinex.Expertis.Business.BodegaSilicie.AnulacionAsiento.IESX4V1Ent) As Object
            If conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi1 Then
                Return General.Convertir(obj, GetType(Cyrinex.Expertis.Business.BodegaSilicie.AnulacionAsiento.araba.IESX4V1Ent))
            End If
            Return obj
        End Function

    End Class

End Namespace
