Partial Public Class BdgSilicieParametrosCache

    ''' <summary>
    ''' Agency whose code list holds the service addresses (parameter SIL_HACIEN), read once per
    ''' service provider and kept for the rest of its calls.
    ''' </summary>
    Public Function SilicieHacienda(ByVal services As ServiceProvider) As SilicieHacienda
        If Not mHacienda.HasValue Then
            mHacienda = CType(ProcessServer.ExecuteTask(Of Object, Integer)(AddressOf BdgSilicieParametro.SilicieHaciendaServicios, Nothing, services), SilicieHacienda)
        End If
        Return mHacienda.Value
    End Function

End Class
