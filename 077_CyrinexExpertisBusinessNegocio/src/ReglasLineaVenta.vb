''' <summary>
''' The rules that a sales order line (PedidoVentaLinea, its quantity QPedida) and a sales delivery
''' note line (AlbaranVentaLinea, its quantity QServida) share: each line's rule tasks hand on here
''' with the name of its quantity column.
''' </summary>
Friend Module ReglasLineaVenta

    ''' <summary>
    ''' Choosing the article takes its description, VAT type and the price and discounts its
    ''' customer pays for it (ProcesoComercial.TarifaComercial, the customer and date coming from
    ''' the header), then works the amount out again.
    ''' </summary>
    Public Sub CambioArticulo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider, ByVal cantidad As String)
        data.Current(data.ColumnName) = data.Value
        If Length(data.Value) = 0 Then Exit Sub
        Dim dtArticulo As DataTable = New Articulo().SelOnPrimaryKey(data.Value)
        If dtArticulo.Rows.Count = 0 Then ApplicationService.GenerateError("El artículo | no existe.", Quoted(data.Value))
        data.Current("DescArticulo") = dtArticulo.Rows(0)("DescArticulo")
        Dim IDCliente As String = String.Empty
        Dim fecha As Date = Date.Today
        If Not data.Context Is Nothing Then
            IDCliente = data.Context("IDCliente") & String.Empty
            If Length(data.Context("Fecha")) > 0 Then fecha = CDate(data.Context("Fecha"))
        End If
        Dim tarifa As DataTarifaComercial = ProcessServer.ExecuteTask(Of DataCalculoTarifaComercial, DataTarifaComercial)(AddressOf ProcesoComercial.TarifaComercial, _
                        New DataCalculoTarifaComercial(CStr(data.Value), IDCliente, Nz(data.Current(cantidad), 0), fecha), services)
        data.Current("Precio") = tarifa.Precio
        data.Current("UdValoracion") = tarifa.UDValoracion
        data.Current("Dto1") = tarifa.Dto1
        data.Current("Dto2") = tarifa.Dto2
        data.Current("Dto3") = tarifa.Dto3
        If Length(IDCliente) > 0 Then
            data.Current("IDTipoIva") = ProcessServer.ExecuteTask(Of ProcesoComercial.DataIvaArticuloCliente, String)(AddressOf ProcesoComercial.GetIva, _
                        New ProcesoComercial.DataIvaArticuloCliente(IDCliente, CStr(data.Value)), services)
        Else
            data.Current("IDTipoIva") = dtArticulo.Rows(0)("IDTipoIva")
        End If
        CalcularImporte(data.Current, data.Context, cantidad)
    End Sub

    ''' <summary>
    ''' The line's amount as it is saved (ProcesoPedidoCompra.ImporteLinea of its quantity);
    ''' ImporteA and ImporteB at the header's rates (CambioA, CambioB; 1 without them).
    ''' </summary>
    Public Sub CalcularImporte(ByVal current As IPropertyAccessor, ByVal header As IPropertyAccessor, ByVal cantidad As String)
        Dim importe As Double = ProcesoPedidoCompra.ImporteLinea(Nz(current(cantidad), 0), Nz(current("Precio"), 0), Nz(current("UdValoracion"), 1), _
                        Nz(current("Dto1"), 0), Nz(current("Dto2"), 0), Nz(current("Dto3"), 0))
        current("Importe") = importe
        Dim cambioA As Double = 1, cambioB As Double = 1
        If Not header Is Nothing Then
            If Length(header("CambioA")) > 0 Then cambioA = header("CambioA")
            If Length(header("CambioB")) > 0 Then cambioB = header("CambioB")
        End If
        current("ImporteA") = importe * cambioA
        current("ImporteB") = importe * cambioB
    End Sub

End Module
