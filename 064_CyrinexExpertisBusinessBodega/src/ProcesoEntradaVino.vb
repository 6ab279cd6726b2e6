''' <summary>
''' Rules shared by the split lines of a wine entry (vintages, farms, varieties): each line holds a
''' Porcentaje of the entry's quantity and the Cantidad it makes. The screen passes the entry's
''' header row (with its Cantidad) as the rule's context.
''' </summary>
Public Class ProcesoEntradaVino

    ''' <summary>A new percentage gives the line the same share of the entry's quantity.</summary>
    <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> Public Shared Sub CambioPorcentaje(ByVal data As Cyrinex.Expertis.Engine.BE.BusinessRuleData, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        Dim dblTotal As Double = CantidadEntrada(data)
        data.Current("Cantidad") = Nz(data.Value, 0) * dblTotal / 100
    End Sub

    ''' <summary>A new quantity gives the line its percentage of the entry's quantity (0 while the entry has none).</summary>
    <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> Public Shared Sub CambioCantidad(ByVal data As Cyrinex.Expertis.Engine.BE.BusinessRuleData, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        data.Current(data.ColumnName) = data.Value
        Dim dblTotal As Double = CantidadEntrada(data)
        If dblTotal <> 0 Then
            data.Current("Porcentaje") = Nz(data.Value, 0) * 100 / dblTotal
        Else
            data.Current("Porcentaje") = 0
        End If
    End Sub

    Private Shared Function CantidadEntrada(ByVal data As Cyrinex.Expertis.Engine.BE.BusinessRuleData) As Double
        If data.Context Is Nothing Then Return 0
        Return CDbl(Nz(data.Context("Cantidad"), 0))
    End Function

End Class
