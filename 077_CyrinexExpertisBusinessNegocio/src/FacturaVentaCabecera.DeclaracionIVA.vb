Partial Public Class FacturaVentaCabecera

    ''' <summary>
    ''' The VAT declarations the sales invoices were given (their number and year, one row each),
    ''' from which the VAT screens build their lists of declaration numbers and years.
    ''' </summary>
    <Task()> Public Shared Function ObtenerDatosIVAVenta(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Dim f As New Filter
        f.Add(New IsNullFilterItem("NDeclaracionIVA", False))
        Return New DataEngine().Filter("tbFacturaVentaCabecera", f, "DISTINCT NDeclaracionIVA, AñoDeclaracionIVA", "AñoDeclaracionIVA, NDeclaracionIVA")
    End Function

    Public Function ObtenerDatosIVAVenta() As DataTable
        Return ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf ObtenerDatosIVAVenta, Nothing, New ServiceProvider)
    End Function

End Class
