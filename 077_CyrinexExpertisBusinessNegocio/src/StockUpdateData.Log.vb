Partial Public Class StockUpdateData
    ''' <summary>The reason a movement did not go through (its Detalle), as the till's transfers report it.</summary>
    Public ReadOnly Property Log() As String
        Get
            Return Detalle
        End Get
    End Property
End Class
