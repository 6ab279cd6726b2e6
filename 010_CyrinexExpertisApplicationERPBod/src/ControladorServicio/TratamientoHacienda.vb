Namespace ControladorServicio

    ''' <summary>
    ''' Base of the service switches (ImpuestosAlcohol, ImpuestosAlmacenes, ImpuestosHidrocarburos,
    ''' ImpuestosTabaco): it reads once which agency the company reports to (parameter SIL_HACIEN), so
    ''' that each call goes to that agency's contract (the state one, or Araba's for lantegi1), and
    ''' brings the regional replies back to the state contract the program reads.
    ''' </summary>
    Public MustInherit Class TratamientoHacienda

        Protected conmutadorHacienda As Integer

        Public Sub New()
            conmutadorHacienda = GeneralSilicie.Hacienda()
        End Sub

        ''' <summary>
        ''' A reply of a regional agency's contract is copied, property by property, into the state
        ''' contract's type the program reads (tipoSalida); a state agency's reply is already of it.
        ''' </summary>
        Public Function ConvertirRespuesta(ByVal respuesta As Object, ByVal tipoSalida As Type) As Object
            If respuesta Is Nothing Then Return Nothing
            If conmutadorHacienda = Business.BodegaSilicie.SilicieHacienda.lantegi1 AndAlso Not tipoSalida.IsInstanceOfType(respuesta) Then
                Return General.Convertir(respuesta, tipoSalida)
            End If
            Return respuesta
        End Function

        ''' <summary>
        ''' Accepts the regional agency's server certificate when it is valid, or when only its chain
        ''' can't be built here (the agency's own certification authority is not among the machine's).
        ''' </summary>
        Protected Function ServerCertificateValidationCallback(ByVal sender As Object, ByVal certificate As System.Security.Cryptography.X509Certificates.X509Certificate, ByVal chain As System.Security.Cryptography.X509Certificates.X509Chain, ByVal sslPolicyErrors As System.Net.Security.SslPolicyErrors) As Boolean
            Return sslPolicyErrors = System.Net.Security.SslPolicyErrors.None OrElse sslPolicyErrors = System.Net.Security.SslPolicyErrors.RemoteCertificateChainErrors
        End Function

    End Class

End Namespace
