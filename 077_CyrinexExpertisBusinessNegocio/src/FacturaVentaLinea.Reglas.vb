''' <summary>
''' The lines of a sales invoice (tbFacturaVentaLinea, keyed by an autonumeric IDLineaFactura): the
''' article, its quantity, price and discounts and the amount they give, in the invoice's currency
''' and in A and B at the invoice's rates. Choosing the article takes its description, VAT type and
''' the price and discounts its customer pays for it (ProcesoComercial.TarifaComercial, the customer,
''' date and rates coming from the header); a change of quantity, price or any discount works the
''' amount out again.
''' </summary>
Partial Public Class FacturaVentaLinea

    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim rules As New BusinessRules
        rules.Add("IDArticulo", AddressOf CambioArticulo)
        For Each c As String In New String() {"Cantidad", "Precio", "Dto1", "Dto2", "Dto3", "Dto", "DtoProntoPago", "UdValoracion"}
            rules.Add(c, AddressOf CambioImporte)
        Next
        Return rules
    End Function

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    ''' <summary>A line saved without its id gets one.</summary>
    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Length(data("IDLineaFactura")) = 0 Then data("IDLineaFactura") = AdminData.GetAutoNumeric
    End Sub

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
                        New DataCalculoTarifaComercial(CStr(data.Value), IDCliente, Nz(data.Current("Cantidad"), 0), fecha), services)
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

    <Task()> Public Shared Sub CambioImporte(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        CalcularImporte(data.Current, data.Context)
    End Sub

    ''' <summary>
    ''' The line's amount: quantity times price per UdValoracion units, less its discounts one after
    ''' the other (Dto1, Dto2, Dto3, the invoice's Dto and the prompt payment's), rounded to 2
    ''' decimals; ImporteA and ImporteB at the header's rates (CambioA, CambioB; 1 without them).
    ''' </summary>
    Public Shared Sub CalcularImporte(ByVal current As IPropertyAccessor, ByVal header As IPropertyAccessor)
        Dim ud As Double = Nz(current("UdValoracion"), 1)
        If ud = 0 Then ud = 1
        Dim importe As Double = Nz(current("Cantidad"), 0) * Nz(current("Precio"), 0) / ud
        For Each c As String In New String() {"Dto1", "Dto2", "Dto3", "Dto", "DtoProntoPago"}
            importe *= (1 - Nz(current(c), 0) / 100)
        Next
        importe = Math.Round(importe, 2, MidpointRounding.AwayFromZero)
        current("Importe") = importe
        Dim cambioA As Double = 1, cambioB As Double = 1
        If Not header Is Nothing Then
            If Length(header("CambioA")) > 0 Then cambioA = header("CambioA")
            If Length(header("CambioB")) > 0 Then cambioB = header("CambioB")
        End If
        current("ImporteA") = Math.Round(importe * cambioA, 2, MidpointRounding.AwayFromZero)
        current("ImporteB") = Math.Round(importe * cambioB, 2, MidpointRounding.AwayFromZero)
    End Sub

    ''' <summary>The same for a saved line (DataRow) with its invoice's header row.</summary>
    Public Shared Sub CalcularImporte(ByVal current As DataRow, ByVal header As DataRow)
        CalcularImporte(New DataRowPropertyAccessor(current), New DataRowPropertyAccessor(header))
    End Sub

End Class
