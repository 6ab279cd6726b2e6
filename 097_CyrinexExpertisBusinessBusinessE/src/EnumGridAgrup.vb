Namespace Cyrinex.Expertis.Business.BusinessEnum

    ''' <summary>
    ''' Which grid of the planning screens shows or asks for its data: the needs one by one (GridAgrup,
    ''' GridVisible) or grouped by item and date (the others) in 079's planning runs; the purchase
    ''' planning's (048) grids: one by one, by article and date, by article and week; the production
    ''' planning's (050): every line, by item, or by item and day.
    ''' </summary>
    Public Enum EnumGridAgrup
        GridAgrup
        GridAgrupCrearOF
        GridAgrupOF
        GridVisible
        GridAgrupada
        GridAgrupadaInt
        SinAgrupar = GridAgrup
        ArticuloFecha = 6
        ArticuloSemana = 7
        AgruparArticulo = 8
        AgruparArticuloDias = 9
    End Enum

End Namespace
