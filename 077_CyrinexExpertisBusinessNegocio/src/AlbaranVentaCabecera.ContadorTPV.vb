Partial Public Class AlbaranVentaCabecera

    ''' <summary>
    ''' The counter of a till's sale (a delivery note marked Ticket, or an invoice otherwise): the
    ''' seller's (its operario's IDContadorTicket or IDContadorFactura), else the management centre's
    ''' counter for till notes (IDContadorAlbaranVentaTPV, else IDContadorAlbaranVenta) or for
    ''' invoices (IDContadorFacturaVenta). It goes to IDContador; run as the rule of the Ticket field
    ''' it also takes the note its number from that counter (NAlbaran).
    ''' </summary>
    <Task()> Public Shared Sub AsignarContadorTPV(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim esTicket As Boolean = True
        If data.Current.ContainsKey("Ticket") Then esTicket = Nz(data.Current("Ticket"), True)
        If data.ColumnName = "Ticket" AndAlso Not data.Value Is Nothing AndAlso Not IsDBNull(data.Value) Then esTicket = CBool(data.Value)

        Dim IDContador As String = String.Empty
        Dim IDVendedor As String = String.Empty
        If data.Current.ContainsKey("IDVendedorTPV") Then IDVendedor = data.Current("IDVendedorTPV") & String.Empty
        If Length(IDVendedor) = 0 AndAlso data.Current.ContainsKey("IDOperario") Then IDVendedor = data.Current("IDOperario") & String.Empty
        If Length(IDVendedor) > 0 Then
            Dim dtOperario As DataTable = New Operario().SelOnPrimaryKey(IDVendedor)
            If Not dtOperario Is Nothing AndAlso dtOperario.Rows.Count > 0 Then
                IDContador = dtOperario.Rows(0)(IIf(esTicket, "IDContadorTicket", "IDContadorFactura")) & String.Empty
            End If
        End If
        If Length(IDContador) = 0 AndAlso data.Current.ContainsKey("IDCentroGestion") AndAlso Length(data.Current("IDCentroGestion")) > 0 Then
            Dim dtCentro As DataTable = New CentroGestion().SelOnPrimaryKey(data.Current("IDCentroGestion"))
            If Not dtCentro Is Nothing AndAlso dtCentro.Rows.Count > 0 Then
                If esTicket Then
                    IDContador = dtCentro.Rows(0)("IDContadorAlbaranVentaTPV") & String.Empty
                    If Length(IDContador) = 0 Then IDContador = dtCentro.Rows(0)("IDContadorAlbaranVenta") & String.Empty
                Else
                    IDContador = dtCentro.Rows(0)("IDContadorFacturaVenta") & String.Empty
                End If
            End If
        End If
        If Length(IDContador) = 0 Then Exit Sub

        data.Current("IDContador") = IDContador
        If data.ColumnName = "Ticket" AndAlso data.Current.ContainsKey("NAlbaran") Then
            Dim datos As New Contador.DatosCounterValue(IDContador, New AlbaranVentaCabecera, "NAlbaran", "FechaAlbaran", Date.Today)
            data.Current("NAlbaran") = ProcessServer.ExecuteTask(Of Contador.DatosCounterValue, String)(AddressOf Contador.CounterValue, datos, services)
        End If
    End Sub

End Class
