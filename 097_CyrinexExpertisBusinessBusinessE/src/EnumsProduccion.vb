Namespace Cyrinex.Expertis.Business.BusinessEnum

    ''' <summary>
    ''' The origin of a work order as the order creation names it in its errors; the values are those
    ''' of enumofoTipoOrigen (a sales order 0 to a programme 6).
    ''' </summary>
    Public Enum EnumOrigenPRDOF
        PedidoVenta = 0
        PuntoPedido = 1
        ExplosionOrdenVenta = 2
        PrevisionVenta = 3
        Obra = 4
        Mantenimiento = 5
        Programa = 6
    End Enum

    ''' <summary>
    ''' The kind of a miscellaneous cost of an article (tbArticuloVarios.Tipo): an amount per unit made,
    ''' or a percentage of the material cost, of the operations, of the subcontracting, of the three
    ''' together, or of the article's standard cost.
    ''' </summary>
    Public Enum enumCosteVarios
        Importe
        PorcImporte
        PorcTotalOpe
        PorcTotalSub
        PorcTotal
        CosteStdPorcTotal
    End Enum

End Namespace
