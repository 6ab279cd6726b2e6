''' <summary>
''' The payments (tbPago) of a purchase invoice and its currency, as 204's linking of an import
''' declaration (DUA) to an invoice reads and rewrites them.
''' </summary>
Partial Public Class DocumentoFacturaCompra

    ''' <summary>The invoice's payments, read with the document the first time they are asked for.</summary>
    Public ReadOnly Property dtPagos() As DataTable
        Get
            If Not Contains(GetType(Pago).Name) Then Add(GetType(Pago).Name, DeLaCabecera(GetType(Pago).Name))
            Return Me(GetType(Pago).Name)
        End Get
    End Property

    ''' <summary>The invoice's currency (its decimals and rates).</summary>
    Public ReadOnly Property Moneda() As MonedaInfo
        Get
            Return New MonedaCache().GetMoneda(IDMoneda)
        End Get
    End Property

End Class
