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

        Dim dt As DataTable = New DataEngine().Filter(cnEntidad, f, "SUM(ImpDebeA) AS DebeA, SUM(ImpHaberA) AS HaberA, SUM(ImpApunteA) AS SaldoA", Nothing, False, False)
        Return dt
    End Function

End Class
