Partial Public Class ProcesoContabilizacion

    ''' <summary>
    ''' A line posted in a foreign currency keeps it: the currency of the line (IDMoneda) and its
    ''' amount in that currency (ImpMoneda), signed as the line's amount in currency A (credits
    ''' negative). A line with no currency is left as it is (its account's currency is applied
    ''' when it is saved).
    ''' </summary>
    <Task()> Public Shared Sub GestionarDivisaNuevoApunte(ByVal data As DataGestionarDivisaNuevoApunte, ByVal services As ServiceProvider)
        If Length(data.Apte.IDDivisa) = 0 Then Exit Sub
        data.RowApunte("IDMoneda") = data.Apte.IDDivisa
        If data.Apte.ImpDivisa.HasValue Then
            data.RowApunte("ImpMoneda") = Math.Abs(data.Apte.ImpDivisa.Value) * Math.Sign(CDbl(Nz(data.RowApunte("ImpApunteA"), 0)))
        End If
    End Sub

End Class
