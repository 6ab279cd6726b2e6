Partial Public Class FacturaVentaCabecera

    ''' <summary>
    ''' The Intrastat view of the sales: one row per line of an invoice to a customer of another EU
    ''' country, with the invoice's year and month and the Intrastat declaration it was given.
    ''' </summary>
    Private Const cnVistaIntrastatVenta As String = "VCtlCIIntrastatVenta"

    ''' <summary>
    ''' The declaration numbers and years, and the invoice years and months, of the intra-EU sales
    ''' (one row each combination), from which the Intrastat screens fill their lists.
    ''' </summary>
    <Task()> Public Shared Function ObtenerListasInstrastatVenta(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Return New DataEngine().Filter(cnVistaIntrastatVenta, New Filter, "DISTINCT NDeclaracionIntrastat, AñoDeclaracionIntrastat, Mes, Año")
    End Function

    Public Function ObtenerListasInstrastatVenta() As DataTable
        Return ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf ObtenerListasInstrastatVenta, Nothing, New ServiceProvider)
    End Function

    ''' <summary>The intra-EU sales lines the screen's filter selects, for its reports.</summary>
    <Task()> Public Shared Function ObtenerDatosRptIntrastatVenta(ByVal f As Filter, ByVal services As ServiceProvider) As DataTable
        Return New DataEngine().Filter(cnVistaIntrastatVenta, f, Nothing, "IDPais, FechaFactura, NFactura")
    End Function

    Public Function ObtenerDatosRptIntrastatVenta(ByVal f As Filter) As DataTable
        Return ProcessServer.ExecuteTask(Of Filter, DataTable)(AddressOf ObtenerDatosRptIntrastatVenta, f, New ServiceProvider)
    End Function

    ''' <summary>
    ''' Gives the invoices of the filter the Intrastat declaration number and year, so that the
    ''' declaration's file and reports take their lines.
    ''' </summary>
    <Task()> Public Shared Sub GrabarDeclaracionIntrastat(ByVal data As DataGrabarDeclaracionIntrastat, ByVal services As ServiceProvider)
        Dim dt As DataTable = New FacturaVentaCabecera().Filter(data.fFacturas)
        For Each dr As DataRow In dt.Rows
            dr("NDeclaracionIntrastat") = data.nDeclaracion
            dr("AñoDeclaracionIntrastat") = data.añoDeclaracion
        Next
        If dt.Rows.Count > 0 Then BusinessHelper.UpdateTable(dt)
    End Sub

    Public Sub GrabarDeclaracionIntrastat(ByVal fFacturas As Filter, ByVal nDeclaracion As String, ByVal añoDeclaracion As String)
        ProcessServer.ExecuteTask(Of DataGrabarDeclaracionIntrastat)(AddressOf GrabarDeclaracionIntrastat, New DataGrabarDeclaracionIntrastat(fFacturas, nDeclaracion, añoDeclaracion), New ServiceProvider)
    End Sub

End Class
