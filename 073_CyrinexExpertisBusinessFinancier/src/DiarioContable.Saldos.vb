Option Compare Text

Partial Public Class DiarioContable

    ''' <summary>
    ''' Totals of one account in one fiscal year (the bank extracts' previous-year figures): one row
    ''' with DebeA, HaberA and SaldoA. FechaDesde/FechaHasta (Date.MinValue: not given) bound the
    ''' entry date; Conciliados Si keeps the reconciled lines only (of the kind TipoConciliacion
    ''' names, or of either kind), No the unreconciled ones, NoInicializado every line.
    ''' </summary>
    <Task()> Public Shared Function RecuperarSaldoCuentaEnEjercicio(ByVal data As DataRecuperarSaldoCuentaEnEjercicio, ByVal services As ServiceProvider) As DataTable
        Dim f As New Filter
        f.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio & String.Empty))
        f.Add(New StringFilterItem("IDCContable", data.IDCContable & String.Empty))
        If data.FechaDesde <> Date.MinValue Then f.Add(New DateFilterItem("FechaApunte", FilterOperator.GreaterThanOrEqual, data.FechaDesde))
        If data.FechaHasta <> Date.MinValue Then f.Add(New DateFilterItem("FechaApunte", FilterOperator.LessThanOrEqual, data.FechaHasta))

        ' Reconciled: flagged by the automatic or the manual reconciliation (the kind asked, or
        ' either); unreconciled: flagged by neither of the kinds asked.
        Dim blnAutomatica As Boolean = (data.TipoConciliacion <> enumTipoConciliacionBancaria.Manual)
        Dim blnManual As Boolean = (data.TipoConciliacion <> enumTipoConciliacionBancaria.Automatico)
        Select Case data.Conciliados
            Case enumBoolean.Si
                Dim fConciliado As New Filter(FilterUnionOperator.Or)
                If blnAutomatica Then fConciliado.Add(New BooleanFilterItem("ConciliacionAutomatica", True))
                If blnManual Then fConciliado.Add(New BooleanFilterItem("ConciliacionManual", True))
                f.Add(fConciliado)
            Case enumBoolean.No
                If blnAutomatica Then f.Add(New BooleanFilterItem("ConciliacionAutomatica", False))
                If blnManual Then f.Add(New BooleanFilterItem("ConciliacionManual", False))
        End Select

        Return New DataEngine().Filter(cnEntidad, f, "SUM(ImpDebeA) AS DebeA, SUM(ImpHaberA) AS HaberA, SUM(ImpApunteA) AS SaldoA", Nothing, False, False)
    End Function

    ''' <summary>
    ''' The portfolio balance by ledger account (CContable, ImpVencimientoA; items with no account
    ''' left out) of the pending
    ''' collections (customers: Origen Contable/Diario or Cobro) or the pending payments (any other
    ''' origin: the suppliers' side), restricted to the special documents (Especial Si), to the
    ''' others (No) or to neither, and by the filter given (IDCliente or IDProveedor, CContable,
    ''' Titulo).
    ''' </summary>
    <Task()> Public Shared Function SaldoCartera(ByVal data As DataSaldoCartera, ByVal services As ServiceProvider) As DataTable
        Dim tabla As String = "tbPago"
        If data.Origen = enumOrigenDetalle.Contable OrElse data.Origen = enumOrigenDetalle.Cobro Then tabla = "tbCobro"
        Dim f As New Filter
        f.Add(New NumberFilterItem("Situacion", FilterOperator.Equal, 0))
        f.Add(New IsNullFilterItem("CContable", False))
        If data.Especial = enumBoolean.Si Then
            f.Add(New BooleanFilterItem("Especial", True))
        ElseIf data.Especial = enumBoolean.No Then
            f.Add(New BooleanFilterItem("Especial", False))
        End If
        If Not data.Filtro Is Nothing AndAlso data.Filtro.Count > 0 Then f.Add(data.Filtro)
        ' One row per account: the grouping follows the filter's text, which always holds the state.
        Return AdminData.Filter(tabla, "CContable, SUM(ImpVencimientoA) AS ImpVencimientoA", AdminData.ComposeFilter(f) & " GROUP BY CContable", "CContable", False, False)
    End Function


End Class
