Partial Public Class TipoIva

    ''' <summary>The factor (percentage) of a VAT type, as its master keeps it (tbMaestroTipoIva.Factor).</summary>
    <Task()> Public Shared Function GetFactorIva(ByVal IDTipoIva As String, ByVal services As ServiceProvider) As Double
        Return services.GetService(Of EntityInfoCache(Of TipoIvaInfo))().GetEntity(IDTipoIva).Factor
    End Function

End Class
