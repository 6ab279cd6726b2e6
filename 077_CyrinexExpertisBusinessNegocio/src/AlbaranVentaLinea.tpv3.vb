''' <summary>
''' The rules of a sales delivery note line (the till's ticket line, 086 BusinessRulesNewArticuloTPV,
''' and the note's screen): choosing the article takes its description, VAT type and the price and
''' discounts its customer pays for it (ProcesoComercial.TarifaComercial, the customer and date coming
''' from the header); the quantity (Cantidad, the line's QServida), price or a discount works the
''' amount out again, as the line is saved (CalcularImporteLinea).
''' </summary>
Partial Public Class AlbaranVentaLinea

    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim rules As New BusinessRules
        rules.Add("IDArticulo", AddressOf CambioArticulo)
        rules.Add("Cantidad", AddressOf CambioCantidad)
        For Each c As String In New String() {"QServida", "Precio", "Dto1", "Dto2", "Dto3", "UdValoracion"}
            rules.Add(c, AddressOf CambioImporte)
        Next
        Return rules
    End Function

    <Task()> Public Shared Sub CambioArticulo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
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
                        New DataCalculoTarifaComercial(CStr(data.Value), IDCliente, Nz(data.Current("QServida"), 0), fecha), services)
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
        CalcularImporte(data.Current, data.Context)
    End Sub

    ''' <summary>The quantity set on the line is the quantity served (QServida).</summary>
    <Task()> Public Shared Sub CambioCantidad(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current("QServida") = data.Value
        CalcularImporte(data.Current, data.Context)
    End Sub

    <Task()> Public Shared Sub CambioImporte(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        CalcularImporte(data.Current, data.Context)
    End Sub

    ''' <summary>
    ''' The line's amount as it is saved (ProcesoPedidoCompra.ImporteLinea of the quantity served);
    ''' ImporteA and ImporteB at the header's rates (CambioA, CambioB; 1 without them).
    ''' </summary>
    Private Shared Sub CalcularImporte(ByVal current As IPropertyAccessor, ByVal header As IPropertyAccessor)
        Dim importe As Double = ProcesoPedidoCompra.ImporteLinea(Nz(current("QServida"), 0), Nz(current("Precio"), 0), Nz(current("UdValoracion"), 1), _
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

End Class
