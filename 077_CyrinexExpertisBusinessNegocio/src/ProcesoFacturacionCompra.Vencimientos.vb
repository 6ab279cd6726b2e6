Partial Public Class ProcesoFacturacionCompra

    ''' <summary>
    ''' The payment schedule of a purchase invoice, made again from its payment terms
    ''' (tbCondicionPagoLinea: one payment per line, due Periodo days -TipoPeriodo 'd'- or months
    ''' -'m'- after the invoice date, for Porcentaje % of the invoice total; the last payment takes
    ''' what rounding leaves). Terms with no lines give one payment of the total on the invoice
    ''' date. An invoice whose payments were set by hand (VencimientosManuales) keeps them.
    ''' </summary>
    <Task()> Public Shared Sub CalcularVencimientos(ByVal doc As DocumentoFacturaCompra, ByVal services As ServiceProvider)
        Dim cab As DataRow = doc.HeaderRow
        If Nz(cab("VencimientosManuales"), False) Then Exit Sub

        For Each dr As DataRow In doc.dtPagos.Rows
            If dr.RowState <> DataRowState.Deleted Then dr.Delete()
        Next

        Dim total As Double = Nz(cab("ImpTotal"), 0)
        Dim fecha As Date = Nz(cab("FechaFactura"), Today)
        Dim nDecimales As Integer = doc.Moneda.NDecimalesImporte
        Dim plazos As New List(Of KeyValuePair(Of Date, Double))
        If Length(cab("IDCondicionPago")) > 0 Then
            Dim lineas As DataTable = New DataEngine().Filter("tbCondicionPagoLinea", New StringFilterItem("IDCondicionPago", cab("IDCondicionPago")), , "Periodo")
            For Each linea As DataRow In lineas.Rows
                Dim vencimiento As Date
                If String.Equals(Nz(linea("TipoPeriodo"), "d") & String.Empty, "m", StringComparison.OrdinalIgnoreCase) Then
                    vencimiento = fecha.AddMonths(CInt(linea("Periodo")))
                Else
                    vencimiento = fecha.AddDays(CInt(linea("Periodo")))
                End If
                plazos.Add(New KeyValuePair(Of Date, Double)(vencimiento, xRound(total * Nz(linea("Porcentaje"), 0) / 100, nDecimales)))
            Next
        End If
        If plazos.Count = 0 Then
            plazos.Add(New KeyValuePair(Of Date, Double)(fecha, total))
        Else
            Dim resto As Double = total - plazos.Take(plazos.Count - 1).Sum(Function(p) p.Value)
            plazos(plazos.Count - 1) = New KeyValuePair(Of Date, Double)(plazos(plazos.Count - 1).Key, xRound(resto, nDecimales))
        End If

        For Each plazo As KeyValuePair(Of Date, Double) In plazos
            Dim pago As DataRow = doc.dtPagos.NewRow()
            pago("IDPago") = AdminData.GetAutoNumeric
            pago("IDFactura") = cab("IDFactura")
            pago("NFactura") = cab("NFactura")
            pago("IDProveedor") = cab("IDProveedor")
            If cab.Table.Columns.Contains("IDFormaPago") Then pago("IDFormaPago") = cab("IDFormaPago")
            pago("IDMoneda") = cab("IDMoneda")
            pago("CambioA") = doc.CambioA
            pago("CambioB") = doc.CambioB
            pago("FechaVencimiento") = plazo.Key
            Dim importes As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, New ValoresAyB(plazo.Value, doc.IDMoneda, doc.CambioA, doc.CambioB), services)
            pago("ImpVencimiento") = importes.Importe
            pago("ImpVencimientoA") = importes.ImporteA
            pago("ImpVencimientoB") = importes.ImporteB
            pago("Situacion") = enumPagoSituacion.Pendiente
            doc.dtPagos.Rows.Add(pago)
        Next
    End Sub

End Class
