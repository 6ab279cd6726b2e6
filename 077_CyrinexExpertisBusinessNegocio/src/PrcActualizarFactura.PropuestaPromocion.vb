Partial Public Class PrcActualizarFactura

    ' The saved invoices of a promotion's proposal, handed from BeforeRun to AfterRun.
    Private mResultadoPromocion As ResultFacturacion

    ''' <summary>
    ''' A proposal of a promotion's due dates (ProcesoFacturacionVenta.EsPropuestaPromocion) is saved by
    ''' ProcesoFacturacionVenta.GrabarPromocion, as the kind of invoice the caller gives; the process's own
    ''' task then has nothing left to save.
    ''' </summary>
    Protected Overrides Sub BeforeRun(ByVal data As DataPrcActualizarFactura, ByVal services As ServiceProvider)
        mResultadoPromocion = Nothing
        If Not data Is Nothing AndAlso ProcesoFacturacionVenta.EsPropuestaPromocion(data.Resultado) Then
            mResultadoPromocion = ProcesoFacturacionVenta.GrabarPromocion(data.Resultado, data.TipoFactura, services)
            data.Resultado = New ResultFacturacion
        End If
    End Sub

    ''' <summary>The result of a promotion's proposal is that of its saving (its invoices and log).</summary>
    Protected Overrides Sub AfterRun(ByVal initData As DataPrcActualizarFactura, ByVal currentData As ResultFacturacion, ByVal services As ServiceProvider)
        If Not mResultadoPromocion Is Nothing AndAlso Not currentData Is Nothing Then
            currentData.PropuestaFacturas = mResultadoPromocion.PropuestaFacturas
            currentData.PropuestaLineas = mResultadoPromocion.PropuestaLineas
            currentData.Log = mResultadoPromocion.Log
        End If
        mResultadoPromocion = Nothing
    End Sub

End Class
