Partial Public Class FiltrosCIEmpresaAvanzada

    ''' <summary>
    ''' Whether a customer's invoiced amount (ImporteA) lies within the range asked: not below
    ''' ImporteDesde and not above ImporteHasta, each limit applying only when it is given.
    ''' </summary>
    <Task()> Public Shared Function CumpleCriterios(ByVal data As dataCIFacturacionPorCuenta, ByVal services As ServiceProvider) As Boolean
        If data.ImporteDesde.HasValue AndAlso data.ImporteA < data.ImporteDesde.Value Then Return False
        If data.ImporteHasta.HasValue AndAlso data.ImporteA > data.ImporteHasta.Value Then Return False
        Return True
    End Function

End Class
