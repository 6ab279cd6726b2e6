Partial Public Class PedidoVentaLinea

    ''' <summary>
    ''' Confirms the shipment of the order lines given (the rows of the shipment preparation, keyed by
    ''' IDLineaPedido): the quantity to ship (CantidadMarca1, the pending quantity when none is typed)
    ''' becomes the line's confirmed quantity, the line is marked confirmed and prepared today, and a
    ''' new delivery date typed on the row (CantidadMarcaFecha2) is kept as its modified delivery date.
    ''' </summary>
    Public Sub ConfirmarExpedicion(ByVal lineas As DataTable)
        For Each dr As DataRow In lineas.Rows
            Dim dt As DataTable = Me.SelOnPrimaryKey(dr("IDLineaPedido"))
            If dt.Rows.Count = 0 Then Continue For
            Dim linea As DataRow = dt.Rows(0)
            Dim pendiente As Double = Nz(linea("QPedida"), 0) - Nz(linea("QServida"), 0)
            Dim cantidad As Double = pendiente
            If lineas.Columns.Contains("CantidadMarca1") AndAlso Length(dr("CantidadMarca1")) > 0 Then cantidad = CDbl(dr("CantidadMarca1"))
            linea("Confirmado") = True
            linea("QConfirmada") = cantidad
            linea("FechaPreparacion") = Today
            If lineas.Columns.Contains("CantidadMarcaFecha2") AndAlso IsDate(dr("CantidadMarcaFecha2")) Then
                linea("FechaEntregaModificado") = dr("CantidadMarcaFecha2")
            End If
            Me.Update(dt)
        Next
    End Sub

    ''' <summary>Takes back the shipment confirmation of the order lines given: no confirmed quantity, no preparation date.</summary>
    Public Sub AnularConfirmacion(ByVal lineas As DataTable)
        For Each dr As DataRow In lineas.Rows
            Dim dt As DataTable = Me.SelOnPrimaryKey(dr("IDLineaPedido"))
            If dt.Rows.Count = 0 Then Continue For
            dt.Rows(0)("Confirmado") = False
            dt.Rows(0)("QConfirmada") = 0
            dt.Rows(0)("FechaPreparacion") = DBNull.Value
            Me.Update(dt)
        Next
    End Sub

    ''' <summary>Puts the order lines given in the state given (enumpvlEstado; closing them is pvlCerrado).</summary>
    Public Sub CambiarEstado(ByVal lineas As DataTable, ByVal estado As Integer)
        For Each dr As DataRow In lineas.Rows
            Dim dt As DataTable = Me.SelOnPrimaryKey(dr("IDLineaPedido"))
            If dt.Rows.Count = 0 Then Continue For
            dt.Rows(0)("Estado") = estado
            Me.Update(dt)
        Next
    End Sub

End Class
