Partial Public Class FacturaCompraLinea

    ''' <summary>
    ''' The VAT declarations of the purchase invoices with intra-community lines (of a supplier of a
    ''' foreign EU country), one row per number and year, for the lists of the intra-community
    ''' purchase lines screen.
    ''' </summary>
    <Task()> Public Shared Function ObtenerDatosDeclaracionCompraLineaIntracomunitaria(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Return New FacturaCompraCabecera().ObtenerDatosDeclaracionCompraIntracom(True)
    End Function

End Class
