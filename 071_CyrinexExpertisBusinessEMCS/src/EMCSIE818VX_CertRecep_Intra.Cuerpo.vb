Partial Public Class EMCSIE818VX_CertRecep_Intra

    ''' <summary>
    ''' Body of the intra-community report of receipt (IE818): the e-DA received (ARC and
    ''' sequence), the consignee, the report (date of arrival, global conclusion, complementary
    ''' information) and one body record for each line with a shortage, an excess, a refused
    ''' quantity or an unsatisfactory reason.
    ''' </summary>
    <Task()> Public Shared Function EnvioCertificadoRecepcionCuerpo(ByVal data As DataProcesoCertificacion, ByVal services As ServiceProvider) As IE818_CertRecep_Intra.BodyType
        Dim fila As DataRow = data.dtDAA.Rows(0)
        Dim datos As DataCertificadoRecepcionMercancias = data.DatosCertificacion

        Dim informe As New IE818_CertRecep_Intra.AcceptedOrRejectedReportOfReceiptType
        informe.ExciseMovementEaad = New IE818_CertRecep_Intra.ExciseMovementEaadType
        informe.ExciseMovementEaad.AadReferenceCode = fila("AadReferenceCode") & String.Empty
        informe.ExciseMovementEaad.SequenceNumber = fila("ArcSecuencia") & String.Empty

        informe.ConsigneeTrader = New IE818_CertRecep_Intra.ConsigneeTraderType
        informe.ConsigneeTrader.Traderid = fila("SYNOLORDestinatario") & String.Empty
        informe.ConsigneeTrader.TraderName = fila("Destinatario") & String.Empty
        informe.ConsigneeTrader.StreetName = fila("DireccionDestinatario") & String.Empty
        informe.ConsigneeTrader.Postcode = fila("CodPostalDestinatario") & String.Empty
        informe.ConsigneeTrader.City = fila("PoblacionDestinatario") & String.Empty
        informe.ConsigneeTrader.language = fila("language") & String.Empty

        informe.ReportOfReceipt = New IE818_CertRecep_Intra.ReportOfReceiptType
        informe.ReportOfReceipt.DateOfArrivalOfExciseProducts = datos.FechaRecepcion
        informe.ReportOfReceipt.GlobalConclusionOfReceipt = [Enum].Parse(GetType(IE818_CertRecep_Intra.GlobalConclusionOfReceipt), "Item" & datos.ResultadoRecepcion)
        If Length(datos.InformacionComplementaria) > 0 Then
            informe.ReportOfReceipt.ComplementaryInformation = New IE818_CertRecep_Intra.LSDComplementaryInformationType
            informe.ReportOfReceipt.ComplementaryInformation.language = fila("language") & String.Empty
            informe.ReportOfReceipt.ComplementaryInformation.Value = datos.InformacionComplementaria
        End If

        Dim registros As New List(Of IE818_CertRecep_Intra.BodyReportOfReceiptType)
        If Not datos.Lineas Is Nothing Then
            For Each linea As DataRow In datos.Lineas.Rows
                If linea.RowState = DataRowState.Deleted Then Continue For
                Dim conIncidencia As Boolean = Length(linea("IndicadorExcesoDefecto")) > 0 OrElse Nz(linea("QRechazada"), 0) > 0 OrElse Length(linea("RazonInsatisfaccion")) > 0
                If Not conIncidencia Then Continue For
                Dim reg As New IE818_CertRecep_Intra.BodyReportOfReceiptType
                reg.BodyRecordUniqueReference = linea("NumeroRegistro") & String.Empty
                reg.ExciseProductCode = linea("EpigrafeProducto") & String.Empty
                If Length(linea("IndicadorExcesoDefecto")) > 0 Then
                    reg.IndicatorOfShortageOrExcess = IIf(CInt(linea("IndicadorExcesoDefecto")) = enumEMCSIndicadorExcesoDefecto.Exceso, IE818_CertRecep_Intra.IndicatorOfShortageOrExcess.E, IE818_CertRecep_Intra.IndicatorOfShortageOrExcess.S)
                    reg.IndicatorOfShortageOrExcessSpecified = True
                    reg.ObservedShortageOrExcess = CDec(Nz(linea("QExcesoFalta"), 0))
                    reg.ObservedShortageOrExcessSpecified = True
                End If
                If Nz(linea("QRechazada"), 0) > 0 Then
                    reg.RefusedQuantity = CDec(linea("QRechazada"))
                    reg.RefusedQuantitySpecified = True
                End If
                If Length(linea("RazonInsatisfaccion")) > 0 Then
                    Dim razon As New IE818_CertRecep_Intra.UnsatisfactoryReasonType
                    razon.UnsatisfactoryReasonCode = linea("RazonInsatisfaccion")
                    reg.UnsatisfactoryReason = New IE818_CertRecep_Intra.UnsatisfactoryReasonType() {razon}
                End If
                registros.Add(reg)
            Next
        End If
        If registros.Count > 0 Then informe.BodyReportOfReceipt = registros.ToArray

        Dim cuerpo As New IE818_CertRecep_Intra.BodyType
        cuerpo.AcceptedOrRejectedReportOfReceipt = informe
        Return cuerpo
    End Function

End Class
