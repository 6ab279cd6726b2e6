Partial Public Class PrcActualizarFactura

    ''' <summary>A proposal of work orders' control lines (ProcesoFacturacionVenta.ProponerOTs) is saved by ProcesoFacturacionVenta.GrabarOTs; any other by the process's own task.</summary>
    Protected Overrides Function Run(ByVal data As Object, ByVal services As ServiceProvider) As Object
        Dim d As DataPrcActualizarFactura = data
        If Not d Is Nothing AndAlso ProcesoFacturacionVenta.EsPropuestaOTs(d.Resultado) Then
            Return ProcesoFacturacionVenta.GrabarOTs(d.Resultado, services)
        End If
        Return MyBase.Run(data, services)
    End Function

End Class
