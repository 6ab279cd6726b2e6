Partial Public Class FacturaCompraCabecera

    ''' <summary>
    ''' The Intrastat view of the purchases: one row per line of an invoice from a supplier of
    ''' another EU country, with the invoice's year and month and the Intrastat declaration it was
    ''' given.
    ''' </summary>
    Private Const cnVistaIntrastatCompra As String = "VCtlCIIntrastatCompra"

    ''' <summary>
    ''' The declaration numbers and years, and the invoice years and months, of the intra-EU
    ''' purchases (one row each combination), from which the Intrastat screens fill their lists.
    ''' </summary>
    <Task()> Public Shared Function ObtenerListasInstrastatCompra(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Return New DataEngine().Filter(cnVistaIntrastatCompra, New Filter, "DISTINCT NDeclaracionIntrastat, AñoDeclaracionIntrastat, Mes, Año")
    End Function

    Public Function ObtenerListasInstrastatCompra() As DataTable
        Return ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf ObtenerListasInstrastatCompra, Nothing, New ServiceProvider)
    End Function

    ''' <summary>The intra-EU purchase lines the screen's filter selects, for its reports.</summary>
    <Task()> Public Shared Function ObtenerDatosRptIntrastatCompra(ByVal f As Filter, ByVal services As ServiceProvider) As DataTable
        Return New DataEngine().Filter(cnVistaIntrastatCompra, f, Nothing, "IDPais, FechaFactura, NFactura")
    End Function

    Public Function ObtenerDatosRptIntrastatCompra(ByVal f As Filter) As DataTable
        Return ProcessServer.ExecuteTask(Of Filter, DataTable)(AddressOf ObtenerDatosRptIntrastatCompra, f, New ServiceProvider)
    End Function

    ''' <summary>
    ''' Gives the invoices that the condition selects (the screen composes it from the checked
    ''' invoices: "IDFactura = 1 OR IDFactura = 2 ...") the Intrastat declaration number and year.
    ''' </summary>
    Public Sub GrabarDeclaracionIntrastat(ByVal strWhere As String, ByVal nDeclaracion As String, ByVal añoDeclaracion As String)
        Dim dt As DataTable = New FacturaCompraCabecera().Filter(wherePart:=strWhere)
        For Each dr As DataRow In dt.Rows
            dr("NDeclaracionIntrastat") = nDeclaracion
            dr("AñoDeclaracionIntrastat") = añoDeclaracion
        Next
        If dt.Rows.Count > 0 Then BusinessHelper.UpdateTable(dt)
    End Sub

End Class
