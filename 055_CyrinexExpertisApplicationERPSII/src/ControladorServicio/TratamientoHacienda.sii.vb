Namespace ControladorServicio

    ''' <summary>
    ''' Base of the service switches (FacturasEmitidas, FacturasRecibidas, CobrosEmitidos, PagosRecibidos,
    ''' BienesInversion, OpIntracomunitarias, OpTrascendenciaTributaria): it reads once which agency the
    ''' company reports to (SII parameter of the agency), so that each call goes to that agency's contract
    ''' (the state one, or Araba's, Bizkaia's or Gipuzkoa's), and converts the messages between the state
    ''' contract the program builds and reads and the regional agency's own contract.
    ''' </summary>
    Public MustInherit Class TratamientoHacienda

        Protected _ref As Integer
        Protected _HaciendaFichero As Integer

        Public Sub New()
            _ref = New SIIParametro().SIIHacienda
            _HaciendaFichero = _ref
        End Sub

        ''' <summary>The agency (enumSIIHacienda) the calls of this switch go to.</summary>
        Public ReadOnly Property Hacienda() As Integer
            Get
                Return _ref
            End Get
        End Property

        ''' <summary>
        ''' A message of one contract is copied, property by property, into the type of the other contract
        ''' (tipoSalida): the state message the program builds into the regional agency's type, or the
        ''' regional agency's reply into the state type the program reads. A message already of that type
        ''' is returned as it is.
        ''' </summary>
        Public Function ConvertirRespuesta(ByVal respuesta As Object, ByVal tipoSalida As Type) As Object
            If respuesta Is Nothing Then Return Nothing
            If tipoSalida.IsInstanceOfType(respuesta) Then Return respuesta
            Return General.Convertir(respuesta, tipoSalida)
        End Function

        ''' <summary>
        ''' Accepts the agency's server certificate only when the TLS check reported no policy errors, as
        ''' the program's other SII calls do.
        ''' </summary>
        Protected Function ServerCertificateValidationCallback(ByVal sender As Object, ByVal certificate As System.Security.Cryptography.X509Certificates.X509Certificate, ByVal chain As System.Security.Cryptography.X509Certificates.X509Chain, ByVal sslPolicyErrors As System.Net.Security.SslPolicyErrors) As Boolean
            Return sslPolicyErrors = System.Net.Security.SslPolicyErrors.None
        End Function

    End Class

End Namespace
