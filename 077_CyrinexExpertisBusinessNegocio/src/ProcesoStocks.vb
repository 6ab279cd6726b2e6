''' <summary>
''' Stock processes. Holds the data their tasks take; the valuation at a date of every article and
''' warehouse is composed by ActualizacionPrecio.CalculoStockAValorar from this data.
''' </summary>
Partial Public Class ProcesoStocks

    ''' <summary>Valuation of the stock at a date: the date, the unit to value in and the rows' filter.</summary>
    <Serializable()> Public Class DataCalculoValoracionEnFechaAlmacen
        Public FechaCalculo As Date
        Public IDUDValoracion As String
        Public Filtro As Filter

        Public Sub New()
        End Sub

        Public Sub New(ByVal FechaCalculo As Date, ByVal IDUDValoracion As String, ByVal Filtro As Filter)
            Me.FechaCalculo = FechaCalculo
            Me.IDUDValoracion = IDUDValoracion
            Me.Filtro = Filtro
        End Sub
    End Class

End Class
