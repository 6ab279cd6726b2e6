Partial Public Class ArticuloAlmacen

    ''' <summary>
    ''' The articles in their warehouses against their reorder point and safety stock (view
    ''' vCIPuntoPedido: Diferencia is the physical stock less the reorder point, DiferenciaSS less
    ''' the safety stock; their lot, lead time and units), under the filter given, by article and
    ''' warehouse. The reorder point screen (048 CIPuntoPedido) lists them to order what is short.
    ''' </summary>
    <Task()> Public Shared Function PlanificacionPorPuntoPedido(ByVal data As Filter, ByVal services As ServiceProvider) As DataTable
        If data Is Nothing Then data = New Filter
        Return New DataEngine().Filter("vCIPuntoPedido", data, Nothing, "IDArticulo, IDAlmacen")
    End Function

End Class
