' The rules of a structure line's quantities (140 Configurador: the evaluator's actions set the
' quantity and the waste of the configured item's lines through them).
Partial Public Class Estructura

    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim rules As New BusinessRules
        rules.Add("Cantidad", AddressOf CambioCantidad)
        rules.Add("Merma", AddressOf CambioMerma)
        Return rules
    End Function

    ''' <summary>The quantity in the production unit follows the quantity through the line's factor.</summary>
    <Task()> Public Shared Sub CambioCantidad(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        If data.Current.ContainsKey("CantidadProduccion") Then
            Dim factor As Double = 1
            If data.Current.ContainsKey("Factor") AndAlso Length(data.Current("Factor")) > 0 Then factor = data.Current("Factor")
            data.Current("CantidadProduccion") = Nz(data.Value, 0) * factor
        End If
    End Sub

    <Task()> Public Shared Sub CambioMerma(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = Nz(data.Value, 0)
    End Sub

End Class
