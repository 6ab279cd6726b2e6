Partial Public Class StockUpdateData
    ''' <summary>The entry the movement was asked for (the winery's tank adjustment reads its warehouse back).</summary>
    Public StockData As StockData
End Class
