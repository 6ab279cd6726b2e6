''' <summary>
''' The rules of a sales delivery note's header: choosing its customer brings the customer's
''' defaults (its price list, payment method and terms, currency and its default shipping address),
''' as the till's new sale (086 ControlTPV.NuevoRegistroTPV) and its customer dialog expect.
''' </summary>
Partial Public Class AlbaranVentaCabecera

    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim rules As New BusinessRules
        rules.Add("IDCliente", AddressOf CambioCliente)
        Return rules
    End Function

    ''' <summary>
    ''' The customer chosen (ClienteInfo) fills the header's IDTarifa, IDFormaPago, IDCondicionPago,
    ''' IDDiaPago and IDMoneda where the header has them, and IDDireccion with the customer's default
    ''' shipping address (ClienteDireccion.ObtenerDireccionEnvio) when it has one.
    ''' </summary>
    <Task()> Public Shared Sub CambioCliente(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        If Length(data.Value) = 0 Then Exit Sub
        If services Is Nothing Then services = New ServiceProvider
        Dim cliente As ClienteInfo = services.GetService(Of EntityInfoCache(Of ClienteInfo))().GetEntity(data.Value)
        Dim valores As New Dictionary(Of String, Object)
        valores("IDTarifa") = cliente.IDTarifa
        valores("IDFormaPago") = cliente.IDFormaPago
        valores("IDCondicionPago") = cliente.IDCondicionPago
        valores("IDDiaPago") = cliente.IDDiaPago
        valores("IDMoneda") = cliente.IDMoneda
        For Each campo As String In valores.Keys
            If data.Current.ContainsKey(campo) Then
                data.Current(campo) = IIf(Length(valores(campo)) > 0, valores(campo), DBNull.Value)
            End If
        Next
        If data.Current.ContainsKey("IDDireccion") Then
            Dim direccion As DataTable = ProcessServer.ExecuteTask(Of ClienteDireccion.DataDirecEnvio, DataTable)(AddressOf ClienteDireccion.ObtenerDireccionEnvio, _
                        New ClienteDireccion.DataDirecEnvio(CStr(data.Value), enumcdTipoDireccion.cdDireccionEnvio), services)
            If direccion.Rows.Count > 0 Then
                data.Current("IDDireccion") = direccion.Rows(0)("IDDireccion")
            Else
                data.Current("IDDireccion") = DBNull.Value
            End If
        End If
    End Sub

End Class
