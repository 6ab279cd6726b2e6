Imports Cyrinex.Expertis.Business.EMCS.IE101Rc_DAA_Inter

Partial Public Class EMCSIE101RcVX_DAA_Inter

    ''' <summary>
    ''' Keeps an internal DAA the agency sends to the consignee (IE101) as a received DAA: the
    ''' reply is written to the processed folder when asked (the inbox entry takes the file and
    ''' goes back to RecibidoDeAEAT), then, unless a DAA with its ARC was already received, the
    ''' header, lines, transport units and documents are saved in one transaction, numbered with
    ''' the counter of received DAAs, and the inbox entry is linked to the new DAA and closed as
    ''' GuardadoExpertis. An ARC already received only leaves an error text on the entry.
    ''' </summary>
    <Task()> Public Shared Sub TratarFicheroAEAT_IE101Rc(ByVal data As DataTratarFicheroAEAT_IE101Rc, ByVal services As ServiceProvider)
        If data Is Nothing OrElse data.Resp Is Nothing Then Exit Sub

        Dim dtBandeja As DataTable = New EMCSBandejaEntrada().SelOnPrimaryKey(data.IDBandejaEntrada)
        If dtBandeja.Rows.Count = 0 Then Exit Sub
        dtBandeja.Rows(0)("DescError") = DBNull.Value

        If data.GuardarFichero Then
            Dim fichero As New EMCSGeneral.DataGrabarFichero(data.Resp, enumEMCSGrabarAduanetTipoFichero.RecogidaDAAInterno, True, dtBandeja.Rows(0)("FicheroEnvioProcesado") & String.Empty, False)
            Dim resGrabar As EMCSGeneral.DataGrabarFicheroResult = ProcessServer.ExecuteTask(Of EMCSGeneral.DataGrabarFichero, EMCSGeneral.DataGrabarFicheroResult)(AddressOf EMCSGeneral.GrabarFichero, fichero, services)
            dtBandeja.Rows(0)("EstadoSolicitud") = enumEMCSEstadoSolicitud.RecibidoDeAEAT
            dtBandeja.Rows(0)("FicheroRecepcion") = resGrabar.RutaFicheroProcesado
            BusinessHelper.UpdateTable(dtBandeja)
        End If

        Dim datDaaCab As DataDaaCabecera = ProcessServer.ExecuteTask(Of IE101Tipo, DataDaaCabecera)(AddressOf GetDAA, data.Resp, services)
        If datDaaCab Is Nothing Then Exit Sub

        Dim daa As New BdgDAACabecera
        Dim fltrs As New Filter
        fltrs.Add(New FilterItem("AadReferenceCode", datDaaCab.AadReferenceCode))
        fltrs.Add(New FilterItem("DaaRecepcion", True))
        If Length(datDaaCab.AadReferenceCode) > 0 AndAlso daa.Filter(fltrs).Rows.Count > 0 Then
            dtBandeja.Rows(0)("DescError") = ParseFormatString("El DAA con el ARC {0} ya existe en el sistema.", Quoted(datDaaCab.AadReferenceCode))
            BusinessHelper.UpdateTable(dtBandeja)
            Exit Sub
        End If

        datDaaCab.IDContador = services.GetService(Of EMCSParametrosGeneral)().EMCSContadorDAAsRecepcion
        If Length(dtBandeja.Rows(0)("FicheroRecepcion")) > 0 Then datDaaCab.UltimoFicheroEnviadoRc = IO.Path.GetFileName(dtBandeja.Rows(0)("FicheroRecepcion"))

        Dim dtDaa As DataTable = EMCSUtilidades.ObjectToDataTable(datDaaCab, True)
        Dim dtLinea As DataTable = EMCSUtilidades.GenericListToDataTable(Of DataDaaLinea)(datDaaCab.Lineas, True)
        Dim dtTransporte As DataTable = EMCSUtilidades.GenericListToDataTable(Of DataDaaDetalleTransporte)(datDaaCab.Transportes, True)
        Dim dtDocumento As DataTable = EMCSUtilidades.GenericListToDataTable(Of DataDaaDetalleDocumento)(datDaaCab.Documentos, True)
        Dim dtPaquetes As DataTable = Nothing
        For Each linea As DataDaaLinea In datDaaCab.Lineas
            If linea.Paquetes Is Nothing OrElse linea.Paquetes.Count = 0 Then Continue For
            Dim dtPaq As DataTable = EMCSUtilidades.GenericListToDataTable(Of DataDaaLineaPaquete)(linea.Paquetes, True)
            If dtPaquetes Is Nothing Then
                dtPaquetes = dtPaq.Copy()
            Else
                For Each dr As DataRow In dtPaq.Rows
                    dtPaquetes.ImportRow(dr)
                Next
            End If
        Next

        AdminData.BeginTx()
        Try
            daa.Update(dtDaa)
            If Not dtLinea Is Nothing Then Call New BdgDAALinea().Update(dtLinea)
            If Not dtTransporte Is Nothing Then Call New BdgDAADetalleTransporte().Update(dtTransporte)
            If Not dtDocumento Is Nothing Then Call New BdgDAADetalleDocumento().Update(dtDocumento)
            If Not dtPaquetes Is Nothing Then Call New BdgDAALineaPaquete().Update(dtPaquetes)

            dtBandeja.Rows(0)("IDDAA") = datDaaCab.IDDaa
            dtBandeja.Rows(0)("EstadoSolicitud") = enumEMCSEstadoSolicitud.GuardadoExpertis
            dtBandeja.Rows(0)("FicheroRecepcionProcesado") = dtBandeja.Rows(0)("FicheroRecepcion")
            If Length(datDaaCab.SYNOLORExpedidor) > 0 Then dtBandeja.Rows(0)("SYNOLORExpedidor") = datDaaCab.SYNOLORExpedidor
            dtBandeja.Rows(0)("SYNOLORDestinatario") = datDaaCab.SYNOLORDestinatario
            dtBandeja.Rows(0)("MessageIdentifierAEAT") = datDaaCab.UltimoMessageIdentifierRc
            BusinessHelper.UpdateTable(dtBandeja)
            AdminData.CommitTx(True)
        Catch ex As Exception
            AdminData.RollBackTx()
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' The consignor of the received internal DAA and its dispatch: reference number (kept as
    ''' the document's own number), tax regime, invoice, date and time of dispatch, deferred
    ''' submission and the tax authority of dispatch.
    ''' </summary>
    <Task()> Public Shared Function GetDAADatosExpedicion(ByVal data As DataGetDAADatos, ByVal services As ServiceProvider) As DataDaaCabecera
        If data.Resp Is Nothing OrElse data.Resp.Cuerpo Is Nothing OrElse data.Resp.Cuerpo.Ead Is Nothing Then Return data.datDaaCab

        If Not data.Resp.Cuerpo.Ead.DatosExpedidor Is Nothing Then
            With data.Resp.Cuerpo.Ead.DatosExpedidor
                data.datDaaCab.CIFExpedidor = .ExpedidorNif
                data.datDaaCab.Expedidor = .ExpedidorNombre
                data.datDaaCab.SYNOLORExpedidor = .ExpedidorSynolor
            End With
        End If

        If Not data.Resp.Cuerpo.Ead.DatosExpedicion Is Nothing Then
            With data.Resp.Cuerpo.Ead.DatosExpedicion
                data.datDaaCab.SuNDaa = .NumeroReferencia
                data.datDaaCab.RegimenFiscal = .RegimenFiscal
                data.datDaaCab.NumeroDocumento = .NumeroFactura
                If .FechaFacturaSpecified Then data.datDaaCab.FechaDocumento = .FechaFactura
                data.datDaaCab.FechaDespacho = .FechaExpedicion
                data.datDaaCab.HoraDespacho = .HoraExpedicion
                If .PresentacionDiferidaSpecified Then data.datDaaCab.IndicadorPresentacionDiferida = CInt(.PresentacionDiferida)
                data.datDaaCab.CodigoAutoridadExpedicion = .AutoridadFiscal
                data.datDaaCab.Garantia = .GarantiaCirculacion
            End With
        End If

        Return data.datDaaCab
    End Function

    ''' <summary>
    ''' One line for each item (partida) of the received internal DAA, with a new key and the
    ''' header's IDDaa: item number, excise heading, CN code, strength, degree Plato, density,
    ''' commercial description, its outer packages and its wine data (category, zone, country
    ''' of origin, variety and vintage).
    ''' </summary>
    <Task()> Public Shared Function GetDAADatosLineas(ByVal data As DataGetDAADatos, ByVal services As ServiceProvider) As DataDaaCabecera
        If data.Resp Is Nothing OrElse data.Resp.Cuerpo Is Nothing OrElse data.Resp.Cuerpo.Ead Is Nothing Then Return data.datDaaCab
        If data.Resp.Cuerpo.Ead.Partida Is Nothing Then Return data.datDaaCab

        For Each partida As PartidaTipo In data.Resp.Cuerpo.Ead.Partida
            Dim linea As New DataDaaLinea
            linea.IDDaaLinea = Guid.NewGuid
            linea.IDDaa = data.datDaaCab.IDDaa
            With partida
                linea.NumeroRegistro = .NumeroPartida
                linea.EpigrafeProducto = .Epigrafe
                linea.CodigoProductoImpuestos = .Epigrafe
                linea.CodNC1 = .CodigoNc
                If .GradoAlcoholicoSpecified Then linea.Grado = .GradoAlcoholico
                If .GradoPlatoSpecified Then linea.GradoPlat = .GradoPlato
                If .DensidadSpecified Then linea.Densidad = .Densidad
                linea.Descripcion = .DescripcionComercial
                If Not .EmpaquetadoExterno Is Nothing Then
                    For Each env As EmpaquetadoExtTipo In .EmpaquetadoExterno
                        Dim paquete As New DataDaaLineaPaquete
                        paquete.IDDaaLinea = linea.IDDaaLinea
                        paquete.IDTipoEmbalaje = env.TipoEnvase
                        If env.NumeroEnvasesSpecified Then paquete.NumeroBultos = env.NumeroEnvases
                        paquete.IdentificadorPrecinto = env.PrecintoComercial
                        linea.Paquetes.Add(paquete)
                    Next
                End If
                If Not .ProductoVitivinicola Is Nothing Then
                    linea.CategoriaProductoVitivinicola = .ProductoVitivinicola.Categoria
                    linea.CodigoZonaVitivinicola = .ProductoVitivinicola.Zona
                    linea.IDPaisOrigen = .ProductoVitivinicola.TercerPaisOrigen
                    linea.Variedad = .ProductoVitivinicola.VariedadUva
                    linea.Anada = .ProductoVitivinicola.AnadaVino
                End If
            End With
            data.datDaaCab.Lineas.Add(linea)
        Next

        Return data.datDaaCab
    End Function

End Class
