Partial Public Class FacturacionElectronicaXml

    ''' <summary>
    ''' The Facturae file of one invoice: the FACTURAE model of the files' templates (072) filled
    ''' with the data its expressions read for that invoice (IDFactura), as the XML's bytes.
    ''' </summary>
    Private Shared Function GetDatosFicheroFacturae(ByVal idFactura As Integer) As Business.Ficheros.FicherosModeloDetalle.EstDatosFichero
        Dim modelo As DataTable = GetInformacionFicheroFacturae()

        Dim req As New Business.Ficheros.PlantillaPersonalizadaInfoRequest
        req.IDTipoFichero = "FACTURAE"
        req.PlantillaFichero = modelo

        Dim filtroFactura As New Filter
        filtroFactura.Add("IDFactura", FilterOperator.Equal, idFactura)

        Dim dato As New Business.Ficheros.FicherosModeloDetalle.EstDatosFichero
        dato.IDFichero = "FACTURAE"
        dato.DtDatos = modelo
        Dim datosXml As New Business.Ficheros.FicherosModeloDetalle.DataPrepararModeloXMLFacturae(modelo, req, dato, filtroFactura)
        dato.XmlDoc = ExpertisApp.ExecuteTask(Of Business.Ficheros.FicherosModeloDetalle.DataPrepararModeloXMLFacturae, Byte())(AddressOf Business.Ficheros.FicherosModeloDetalle.PrepararModeloXMLFacturae, datosXml)
        Return dato
    End Function

End Class
