Partial Public Class AlbaranVentaLinea

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf CalcularImporteLinea)
    End Sub

    ''' <summary>
    ''' A sales delivery note line saved from the note's screen: its id when it is new, its stock still
    ''' to update and not invoiced unless given, its internal quantity the one served when it has none,
    ''' and its amount (quantity by price over its valuation units, less its discounts) in the note's
    ''' currency and, at the note's rates, in the currencies A and B.
    ''' </summary>
    <Task()> Public Shared Sub CalcularImporteLinea(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Deleted Then Exit Sub
        If Length(data("IDLineaAlbaran")) = 0 Then data("IDLineaAlbaran") = AdminData.GetAutoNumeric
        If Length(data("EstadoStock")) = 0 Then data("EstadoStock") = CInt(enumavlEstadoStock.avlNoActualizado)
        If Length(data("EstadoFactura")) = 0 Then data("EstadoFactura") = CInt(enumavlEstadoFactura.avlNoFacturado)
        If Length(data("TipoLineaAlbaran")) = 0 Then data("TipoLineaAlbaran") = CInt(enumavlTipoLineaAlbaran.avlNormal)
        If Length(data("QInterna")) = 0 OrElse (Nz(data("QInterna"), 0) = 0 AndAlso Nz(data("QServida"), 0) <> 0) Then data("QInterna") = Nz(data("QServida"), 0)
        If Length(data("UdValoracion")) = 0 OrElse data("UdValoracion") = 0 Then data("UdValoracion") = 1
        Dim importe As Double = Nz(data("QServida"), 0) * Nz(data("Precio"), 0) / data("UdValoracion")
        importe = importe * (1 - Nz(data("Dto1"), 0) / 100) * (1 - Nz(data("Dto2"), 0) / 100) * (1 - Nz(data("Dto3"), 0) / 100)
        data("Importe") = importe
        Dim dtCab As DataTable = New AlbaranVentaCabecera().SelOnPrimaryKey(data("IDAlbaran"))
        Dim cambioA As Double = 1, cambioB As Double = 1
        If dtCab.Rows.Count > 0 Then
            cambioA = Nz(dtCab.Rows(0)("CambioA"), 1)
            cambioB = Nz(dtCab.Rows(0)("CambioB"), 1)
        End If
        data("ImporteA") = importe * cambioA
        data("ImporteB") = importe * cambioB
    End Sub

End Class
