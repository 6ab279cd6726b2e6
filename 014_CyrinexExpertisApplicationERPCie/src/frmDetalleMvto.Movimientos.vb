Partial Public Class frmDetalleMvto

    ''' <summary>
    ''' The stock movements of the line's article in its warehouse between the dates of the dialog
    ''' (the closing period unless changed): every movement for the stock at the date (Inventario), the
    ''' entries only (quantity above 0) for the price criteria, which value them. FechaMovimiento is
    ''' the day the movement was recorded (its document date when unknown), so a movement recorded on
    ''' another day than its document stands out. Corrections are hidden unless the box is checked.
    ''' </summary>
    Private Sub LoadGridMvto(ByVal intCriterio As Integer)
        Dim f As New Filter
        f.Add(New StringFilterItem("IDArticulo", txtIDArticulo.Text))
        f.Add(New StringFilterItem("IDAlmacen", txtIDAlmacen.Text))
        If intCriterio <> enumtaValoracionDetalle.Inventario Then f.Add(New NumberFilterItem("Cantidad", FilterOperator.GreaterThan, 0))
        If Length(cbxFechaMovimientoD.Value) > 0 Then f.Add(New DateFilterItem("FechaDocumento", FilterOperator.GreaterThanOrEqual, CDate(cbxFechaMovimientoD.Value).Date))
        If Length(cbxFechaMovimientoH.Value) > 0 Then f.Add(New DateFilterItem("FechaDocumento", FilterOperator.LessThan, CDate(cbxFechaMovimientoH.Value).Date.AddDays(1)))
        Dim dt As DataTable = New Cyrinex.Expertis.Business.Negocio.HistoricoMovimiento().Filter(f, "FechaDocumento, IDLineaMovimiento", "IDLineaMovimiento, IDMovimiento, IDTipoMovimiento, FechaDocumento, FechaCreacionAudi, Documento, Cantidad, PrecioA, PrecioB")
        dt.Columns.Add("FechaMovimiento", GetType(Date))
        For Each dr As DataRow In dt.Rows
            dr("FechaMovimiento") = IIf(IsDBNull(dr("FechaCreacionAudi")), dr("FechaDocumento"), CDate(Nz(dr("FechaCreacionAudi"), Date.MinValue)).Date)
            If IsDBNull(dr("FechaDocumento")) Then dr("FechaDocumento") = dr("FechaMovimiento")
        Next
        dt.AcceptChanges()
        If Not chkCorrecciones.Checked Then
            Dim oFilter As New Filter
            oFilter.Add("IDTipoMovimiento", FilterOperator.Different, enumTipoMovimiento.Correccion)
            dt.DefaultView.RowFilter = oFilter.Compose(New AdoFilterComposer)
        End If
        GridMovimiento.DataSource = dt
    End Sub

End Class
