Partial Public Class BdgFincaVariable

    ''' <summary>The variable and the day whose values 005's vineyard diagram colours the vineyards by.</summary>
    <Serializable()> Public Class StValoresEnFecha
        Public IDVariable As String
        Public Fecha As Date

        Public Sub New(ByVal IDVariable As String, ByVal Fecha As Date)
            Me.IDVariable = IDVariable
            Me.Fecha = Fecha
        End Sub
    End Class

    ''' <summary>
    ''' Each vineyard's last value of the variable read on the day or before it: one row per vineyard
    ''' (IDFinca, Fecha of the reading, Valor, ValorNumerico); a vineyard never read has no row.
    ''' </summary>
    <Task()> Public Shared Function ValoresEnFecha(ByVal data As StValoresEnFecha, ByVal services As ServiceProvider) As DataTable
        Dim f As New Filter
        f.Add(New StringFilterItem("IDVariable", data.IDVariable))
        f.Add(New DateFilterItem("Fecha", FilterOperator.LessThanOrEqual, data.Fecha))
        Dim dt As DataTable = New BdgFincaVariable().Filter(f, "IDFinca, Fecha DESC")
        Dim ultimos As DataTable = dt.Clone
        Dim anterior As Object = Nothing
        For Each dr As DataRow In dt.Rows
            If Not dr("IDFinca").Equals(anterior) Then ultimos.ImportRow(dr)
            anterior = dr("IDFinca")
        Next
        Return ultimos
    End Function

End Class
