''' <summary>
''' The default address of a customer for a use: shipping (Envio), invoicing (Factura) or payment
''' (Giro). The sales documents and the CRM take a customer's shipping address from it.
''' </summary>
Partial Public Class ClienteDireccion

    ''' <summary>The customer and the use of the address sought.</summary>
    <Serializable()> Public Class DataDirecEnvio
        Public IDCliente As String
        Public TipoDireccion As enumcdTipoDireccion

        Public Sub New()
        End Sub

        Public Sub New(ByVal IDCliente As String, ByVal TipoDireccion As enumcdTipoDireccion)
            Me.IDCliente = IDCliente
            Me.TipoDireccion = TipoDireccion
        End Sub
    End Class

    ''' <summary>
    ''' The customer's default address for the use asked (the row of tbClienteDireccion marked for
    ''' that use and as its default: Envio and PredeterminadaEnvio, Factura and
    ''' PredeterminadaFactura, Giro and PredeterminadaGiro); an empty table when it has none.
    ''' </summary>
    <Task()> Public Shared Function ObtenerDireccionEnvio(ByVal data As DataDirecEnvio, ByVal services As ServiceProvider) As DataTable
        Dim uso As String
        Select Case data.TipoDireccion
            Case enumcdTipoDireccion.cdDireccionFactura
                uso = "Factura"
            Case enumcdTipoDireccion.cdDireccionGiro
                uso = "Giro"
            Case Else
                uso = "Envio"
        End Select
        Dim f As New Filter
        f.Add(New StringFilterItem("IDCliente", data.IDCliente & String.Empty))
        f.Add(New BooleanFilterItem(uso, True))
        f.Add(New BooleanFilterItem("Predeterminada" & uso, True))
        Return New ClienteDireccion().Filter(f)
    End Function

End Class
