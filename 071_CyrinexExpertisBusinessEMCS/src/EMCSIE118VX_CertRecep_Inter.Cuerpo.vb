Partial Public Class EMCSIE118VX_CertRecep_Inter

    ''' <summary>
    ''' Body of the internal receipt certificate (IE118): the document received (ARC and its
    ''' sequence) and its consignee from the certificate's view, the receipt (date, global
    ''' conclusion, complementary information, tax authority of destination) and one quantity
    ''' record for each line with a shortage, an excess, a refused quantity or a reason.
    ''' </summary>
    <Task()> Public Shared Function EnvioCertificadoRecepcionCuerpo(ByVal data As DataProcesoCertificacion, ByVal services As ServiceProvider) As IE118_CertRecep_Inter.CuerpoTipo
        Dim fila As DataRow = data.dtDAA.Rows(0)
        Dim datos As DataCertificadoRecepcionMercancias = data.DatosCertificacion

        Dim acep As New IE118_CertRecep_Inter.AceptacionORechazoTipo
        acep.Documento = New IE118_CertRecep_Inter.DocumentoTipo
        acep.Documento.Arc = fila("AadReferenceCode") & String.Empty
        acep.Documento.ArcSecuencia = fila("ArcSecuencia") & String.Empty

        acep.DatosDestinatario = New IE118_CertRecep_Inter.DatosDestinatarioTipo
        acep.DatosDestinatario.DestinatarioNif = fila("NIFDestinatario") & String.Empty
        acep.DatosDestinatario.DestinatarioNombre = fila("Destinatario") & String.Empty
        If Length(fila("SYNOLORDestinatario")) > 0 Then acep.DatosDestinatario.DestinatarioSynolor = fila("SYNOLORDestinatario")

        acep.Recepcion = New IE118_CertRecep_Inter.RecepcionTipo
        acep.Recepcion.FechaDeRecepcion = datos.FechaRecepcion
        acep.Recepcion.FechaDeRecepcionSpecified = True
        acep.Recepcion.ResultadoRecepcion = datos.ResultadoRecepcion
        If Length(datos.InformacionComplementaria) > 0 Then acep.Recepcion.InformacionComplementaria = datos.InformacionComplementaria
        If Length(datos.AutoridadFiscalDestino) > 0 Then acep.Recepcion.AutoridadFiscalDestino = datos.AutoridadFiscalDestino

        Dim cantidades As New List(Of IE118_CertRecep_Inter.CantidadesRecepcionTipo)
        If Not datos.Lineas Is Nothing Then
            For Each linea As DataRow In datos.Lineas.Rows
                If linea.RowState = DataRowState.Deleted Then Continue For
                Dim conIncidencia As Boolean = Length(linea("IndicadorExcesoDefecto")) > 0 OrElse Nz(linea("QRechazada"), 0) > 0 OrElse Length(linea("RazonInsatisfaccion")) > 0
                If Not conIncidencia Then Continue For
                Dim cant As New IE118_CertRecep_Inter.CantidadesRecepcionTipo
                cant.NumeroPartidaOriginal = linea("NumeroRegistro") & String.Empty
                cant.Epigrafe = linea("EpigrafeProducto") & String.Empty
                If Length(linea("IndicadorExcesoDefecto")) > 0 Then
                    cant.IndicadorExcesosFaltas = IIf(CInt(linea("IndicadorExcesoDefecto")) = enumEMCSIndicadorExcesoDefecto.Exceso, IE118_CertRecep_Inter.IndicadorExcesosFaltas.E, IE118_CertRecep_Inter.IndicadorExcesosFaltas.S)
                    cant.IndicadorExcesosFaltasSpecified = True
                    cant.CantidadExcesoFalta = CDec(Nz(linea("QExcesoFalta"), 0))
                    cant.CantidadExcesoFaltaSpecified = True
                End If
                If Nz(linea("QRechazada"), 0) > 0 Then
                    cant.CantidadRechazada = CDec(linea("QRechazada"))
                    cant.CantidadRechazadaSpecified = True
                End If
                If Length(linea("RazonInsatisfaccion")) > 0 Then cant.RazonesInsatisfaccion = New String() {linea("RazonInsatisfaccion")}
                cantidades.Add(cant)
            Next
        End If
        If cantidades.Count > 0 Then acep.CantidadesRecepcion = cantidades.ToArray

        Dim cuerpo As New IE118_CertRecep_Inter.CuerpoTipo
        cuerpo.AceptacionORechazo = acep
        Return cuerpo
    End Function

End Class
