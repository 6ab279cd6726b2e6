Partial Public Class OfertaComercialDetalle

    ''' <summary>
    ''' The quotes' treatment screen's customer update of the quote lines ticked: the quotes they belong
    ''' to update their customers (OfertaComercialCabecera.ActualizarCliente); a problem of a quote stops
    ''' it with its message; the customers of the quotes updated (tbMaestroCliente rows) are returned.
    ''' </summary>
    <Task()> Public Shared Function ActualizarCliente(ByVal IDLineasOferta() As Integer, ByVal services As ServiceProvider) As DataTable
        Dim ids As New List(Of Object)
        For Each id As Integer In IDLineasOferta
            ids.Add(id)
        Next
        Dim ofertas As New List(Of Integer)
        If ids.Count > 0 Then
            For Each dr As DataRow In New OfertaComercialDetalle().Filter(New InListFilterItem("IDLineaOfertaDetalle", ids.ToArray, FilterType.Numeric)).Rows
                If Not ofertas.Contains(CInt(dr("IDOfertaComercial"))) Then ofertas.Add(CInt(dr("IDOfertaComercial")))
            Next
        End If
        Dim log As LogProcess = ProcessServer.ExecuteTask(Of Integer(), LogProcess)(AddressOf OfertaComercialCabecera.ActualizarCliente, ofertas.ToArray, services)
        If log.Errors.Length > 0 Then ApplicationService.GenerateError(log.Errors(0).MessageError)
        Dim clientes As New List(Of Object)
        If ofertas.Count > 0 Then
            Dim oIds As New List(Of Object)
            For Each o As Integer In ofertas
                oIds.Add(o)
            Next
            For Each dr As DataRow In New OfertaComercialCabecera().Filter(New InListFilterItem("IDOfertaComercial", oIds.ToArray, FilterType.Numeric)).Rows
                If Length(dr("IDCliente")) > 0 AndAlso Not clientes.Contains(dr("IDCliente")) Then clientes.Add(dr("IDCliente"))
            Next
        End If
        If clientes.Count = 0 Then Return New Cliente().AddNew()
        Return New Cliente().Filter(New InListFilterItem("IDCliente", clientes.ToArray, FilterType.String))
    End Function

End Class
