' 071 EMCS: an intra-community e-DA prepared from the document (IE815), sent to the agency's
' stand-in as the EMCS screens send it (the proxy, the address of the settings), its reply kept on
' the document (ARC) and in the control records; the refusal of a local reference already sent;
' the cancellation (IE810) and the refusal of a second one; the names of the message files.
<TestFixture()> Public Class EMCSTests

    Private mAgencia As Agencia

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
        mAgencia = New Agencia()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        If Not mAgencia Is Nothing Then mAgencia.Dispose()
        ShellSession.Close()
    End Sub

    Private Shared Function NuevoDAA(ByVal ndaa As String) As Guid
        Return Agencia.NuevoDAA(ndaa)
    End Function

    Private Shared Function Cabecera(ByVal id As Guid) As DataRow
        Return New BdgDAACabecera().SelOnPrimaryKey(id).Rows(0)
    End Function

    Private Shared Function Controles(ByVal id As Guid) As DataTable
        Return New BdgDAAControlEMCS().Filter(New FilterItem("IDDaa", id))
    End Function

    ' As the screens send an e-DA: prepare it (file, control record), call the service at the
    ' address returned, hand the reply or the refusal to the result's treatment.
    Private Function EnviarDAA(ByVal id As Guid, ByVal ndaa As String) As Cyrinex.Expertis.Business.General.LogProcess
        Dim prep As BdgDAAControlEMCS.DataDAAIntracomunitarioResult = ExpertisApp.ExecuteTask(Of DataEnviosDAA, BdgDAAControlEMCS.DataDAAIntracomunitarioResult)(AddressOf BdgDAAControlEMCS.PrepararMensajeDAAIntracomunitario, New DataEnviosDAA(id, ndaa))
        Assert.IsTrue(IO.File.Exists(prep.RutaFicheroProcesado), "El mensaje se graba antes de enviarse")
        Dim servicio As New Ie815.Ie815V32Service
        servicio.Url = prep.UrlServicio
        Dim rechazo As Ie815.CD704AType = Nothing
        Dim respuesta As Ie815.CD801AType = servicio.Ie815V32(prep.IE815, rechazo)
        Dim tratar As New BdgDAAControlEMCS.DataTratarResultadoIE815(id, ndaa, respuesta, rechazo, prep.RutaFicheroProcesado)
        tratar.MessageIdentifierExpertis = prep.MessageIdentifier
        Return ExpertisApp.ExecuteTask(Of BdgDAAControlEMCS.DataTratarResultadoIE815, Cyrinex.Expertis.Business.General.LogProcess)(AddressOf BdgDAAControlEMCS.TratarResultadoIE815, tratar)
    End Function

    Private Function CancelarDAA(ByVal id As Guid, ByVal ndaa As String) As Cyrinex.Expertis.Business.General.LogProcess
        Dim prep As BdgDAAControlEMCS.DataDAACancelIntracomunitarioResult = ExpertisApp.ExecuteTask(Of DataEnviosDAA, BdgDAAControlEMCS.DataDAACancelIntracomunitarioResult)(AddressOf BdgDAAControlEMCS.PrepararMensajeCancelacionDAAIntracomunitario, New DataEnviosDAA(id, ndaa))
        Dim servicio As New Ie810.Ie810V32Service
        servicio.Url = prep.UrlServicio
        Dim rechazo As Ie810.CD704AType = Nothing
        Dim respuesta As Ie810.CD810AType1 = servicio.Ie810V32(prep.IE810, rechazo)
        Dim tratar As New BdgDAAControlEMCS.DataTratarResultadoIE810(id, ndaa, respuesta, rechazo, prep.RutaFicheroProcesado)
        tratar.MessageIdentifierExpertis = prep.MessageIdentifier
        Return ExpertisApp.ExecuteTask(Of BdgDAAControlEMCS.DataTratarResultadoIE810, Cyrinex.Expertis.Business.General.LogProcess)(AddressOf BdgDAAControlEMCS.TratarResultadoIE810, tratar)
    End Function

    <Test()> Public Sub UnDAAIntracomunitarioEnviadoGuardaElARCQueLeDaLaAgencia()
        Dim id As Guid = NuevoDAA("DAA071-T1")
        EnviarDAA(id, "DAA071-T1")

        Dim cab As DataRow = Cabecera(id)
        Dim arc As String = cab("AadReferenceCode") & String.Empty
        Assert.AreEqual(21, arc.Length, "ARC de la agencia")
        Assert.IsTrue(mAgencia.Servidor.Documentos.ContainsKey(arc))
        Assert.AreEqual("DAA071-T1", mAgencia.Servidor.Documentos(arc).ReferenciaLocal)
        Assert.AreEqual("ES00000000071E", mAgencia.Servidor.Documentos(arc).Expedidor)
        StringAssert.StartsWith("eDAAF3-DAA071-T1-", cab("UltimoFicheroEnviado") & String.Empty)
        ' The generated message, the answer received and its check are recorded, none an error.
        Dim ctrl As DataTable = Controles(id)
        Assert.AreEqual(3, ctrl.Rows.Count)
        Assert.AreEqual(0, ctrl.Select("CodigoError <> '0'").Length)
        Assert.AreEqual(1, ctrl.Select("DescError LIKE 'Fichero de Respuesta Correcto*'").Length)
    End Sub

    <Test()> Public Sub LaAgenciaRechazaUnaReferenciaLocalYaPresentadaYQuedaElError()
        Dim id As Guid = NuevoDAA("DAA071-T2")
        EnviarDAA(id, "DAA071-T2")
        Dim arc As String = Cabecera(id)("AadReferenceCode") & String.Empty

        Dim log As Cyrinex.Expertis.Business.General.LogProcess = EnviarDAA(id, "DAA071-T2")
        Assert.IsTrue(log.Errors.Length > 0)
        StringAssert.Contains("errores en el Envío del DAA Intracomunitario", log.Errors(log.Errors.Length - 1).MessageError)
        Dim errores As DataRow() = Controles(id).Select("DescError LIKE '*ya presentó*'")
        Assert.AreEqual(1, errores.Length)
        Assert.AreEqual("EaadDraft/LocalReferenceNumber", errores(0)("LocalizacionError"))
        ' The document keeps the reference code of its first, accepted send.
        Assert.AreEqual(arc, Cabecera(id)("AadReferenceCode"))
        Assert.AreEqual(1, mAgencia.Servidor.Documentos.Values.Where(Function(d) d.ReferenciaLocal = "DAA071-T2").Count)
    End Sub

    <Test()> Public Sub LaAnulacionQuedaRegistradaYUnaSegundaLaRechazaLaAgencia()
        Dim id As Guid = NuevoDAA("DAA071-T3")
        EnviarDAA(id, "DAA071-T3")
        Dim cab As New BdgDAACabecera
        Dim dt As DataTable = cab.SelOnPrimaryKey(id)
        Dim arc As String = dt.Rows(0)("AadReferenceCode")
        dt.Rows(0)("CodigoCancelacion") = "1"
        dt.Rows(0)("DescMotivoCancelacion") = "Pedido anulado por el cliente"
        cab.Update(dt)

        CancelarDAA(id, "DAA071-T3")
        Assert.AreEqual(EstadoDocumento.Cancelado, mAgencia.Servidor.Documentos(arc).Estado)
        Assert.AreEqual("1", mAgencia.Servidor.Documentos(arc).MotivoCancelacion)
        Dim anulado As DataRow = Cabecera(id)
        Assert.AreEqual("CSVC" & arc, anulado("CertificadoElectronicoCancelacion"))
        StringAssert.StartsWith("eDAAF3-DAA071-T3-CANCEL-", anulado("UltimoFicheroEnviadoCancelacion") & String.Empty)

        Dim log As Cyrinex.Expertis.Business.General.LogProcess = CancelarDAA(id, "DAA071-T3")
        StringAssert.Contains("Cancelación del DAA Intracomunitario", log.Errors(log.Errors.Length - 1).MessageError)
        Assert.AreEqual(1, Controles(id).Select("DescError LIKE '*no está en un estado que permita*'").Length)
    End Sub

    <Test()> Public Sub UnDAAQueNoCumpleLosDatosObligatoriosNoSePrepara()
        Dim id As Guid = NuevoDAA("DAA071-T4")
        Dim cab As New BdgDAACabecera
        Dim dt As DataTable = cab.SelOnPrimaryKey(id)
        dt.Rows(0)("DuracionTransporte") = DBNull.Value
        cab.Update(dt)
        Dim ex As Exception = Assert.Catch(Sub() ExpertisApp.ExecuteTask(Of DataEnviosDAA, BdgDAAControlEMCS.DataDAAIntracomunitarioResult)(AddressOf BdgDAAControlEMCS.PrepararMensajeDAAIntracomunitario, New DataEnviosDAA(id, "DAA071-T4")))
        StringAssert.Contains("Duración del Transporte", ex.Message)
        Assert.AreEqual(0, Controles(id).Rows.Count)
    End Sub

    ''' <summary>
    ''' A DAA with its ARC: its change of destination, internal (IE113) and intra-community (IE813),
    ''' takes the DAA's consignee as the new one, and its losses and excesses (IE871) the lines that
    ''' have them, with their analysis.
    ''' </summary>
    <Test()> Public Sub ElCambioDeDestinoYLasPerdidasSePreparanConLosDatosDelDAA()
        Dim id As Guid = NuevoDAA("DAA071-T6")
        Dim cab As New BdgDAACabecera
        Dim dt As DataTable = cab.SelOnPrimaryKey(id)
        dt.Rows(0)("AadReferenceCode") = "26ES00000000000000071"
        dt.Rows(0)("ArcSecuencia") = 1
        dt.Rows(0)("RegimenFiscal") = "1"
        dt.Rows(0)("TipoDestinoInterno") = "1"
        dt.Rows(0)("NumeroSecuenciaPerExc") = "1"
        dt.Rows(0)("FechaAnalisisPerExc") = Today
        cab.Update(dt)
        Dim lin As New BdgDAALinea
        Dim lineas As DataTable = lin.Filter(New FilterItem("IDDaa", id))
        lineas.Rows(0)("TienePerdidasExcesos") = True
        lineas.Rows(0)("DescAnalisisPerExc") = "Merma en el transporte"
        lineas.Rows(0)("QExcesoFalta") = 740
        lin.Update(lineas)

        Dim ie113 As Cyrinex.Expertis.Business.EMCS.IE113_DAA_CambioDest_Inter.IE113Tipo = ExpertisApp.ExecuteTask(Of Guid, Cyrinex.Expertis.Business.EMCS.IE113_DAA_CambioDest_Inter.IE113Tipo)(AddressOf EMCSIE113VX_DAA_CambioDest_Inter.PrepararMensajeCambioDestinoDAAInterno, id)
        Assert.AreEqual("Caves de Bordeaux", ie113.Cuerpo.CambioDeDestinatario.NuevoDestinatario.DestinatarioNombre)
        Assert.AreEqual("26ES00000000000000071", ie113.Cuerpo.CambioDeDestinatario.Documento.Arc)
        Dim ie813 As Cyrinex.Expertis.Business.EMCS.IE813_DAA_CambioDest_Intra.CD813AType = ExpertisApp.ExecuteTask(Of Guid, Cyrinex.Expertis.Business.EMCS.IE813_DAA_CambioDest_Intra.CD813AType)(AddressOf EMCSIE813VX_CambioDest_Intra.PrepararMensajeEnvioCambioDestinoDAAIntracomunitario, id)
        Assert.AreEqual("Caves de Bordeaux", ie813.Body.ChangeOfDestination.ChangedDestination.NewConsigneeTrader.TraderName)
        Dim ie871 As Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.IE871Type = ExpertisApp.ExecuteTask(Of Guid, Cyrinex.Expertis.Business.EMCS.IE871_PE_Intra.IE871Type)(AddressOf EMCSIE871VX_PE_DAA_Intra.PrepararMensajePerdidasExcesosDAAIntracomunitario, id)
        Dim analisis = ie871.Body.ExplanationOnReasonForShortage.BodyAnalysis.Single()
        Assert.AreEqual("Merma en el transporte", analisis.Explanation.Value)
        Assert.AreEqual(740D, CDec(analisis.ActualQuantity))
    End Sub

    <Test()> Public Sub LosFicherosSeNombranPorSuTipoYElNumeroDelDAA()
        Dim datos As New EMCSGeneral.DataGetNombreFichero(enumEMCSGrabarAduanetTipoFichero.CancelDAAIntra, False, "", "20261201120000000")
        datos.NDAA = "D1"
        Dim res As EMCSGeneral.DataGetNombreFicheroResult = ExpertisApp.ExecuteTask(Of EMCSGeneral.DataGetNombreFichero, EMCSGeneral.DataGetNombreFicheroResult)(AddressOf EMCSGeneral.GetNombreFichero, datos)
        Assert.AreEqual("eDAAF3-D1-CANCEL-20261201120000000.xml", res.NombreFichero)

        ' An agency's answer is named after the file sent, with the error mark when it refuses.
        Dim resp As New EMCSGeneral.DataGetNombreFichero(enumEMCSGrabarAduanetTipoFichero.DAAIntra, True, "eDAAF3-D1-X.xml", "X")
        resp.AEATError = True
        res = ExpertisApp.ExecuteTask(Of EMCSGeneral.DataGetNombreFichero, EMCSGeneral.DataGetNombreFicheroResult)(AddressOf EMCSGeneral.GetNombreFichero, resp)
        Assert.AreEqual("eDAAF3-D1-X_RESPUESTA_ERROR.xml", res.NombreFichero)
    End Sub

    ' The consignee's report of receipt (IE818) of an e-DA the agency registered: it keeps the
    ' receipt on the document (date, conclusion, the line's shortage) and the agency closes the
    ' movement; a second report of the same e-DA is refused.
    <Test()> Public Sub ElCertificadoDeRecepcionCierraElDAAYGuardaLaRecepcion()
        Dim id As Guid = NuevoDAA("DAA071-T5")
        EnviarDAA(id, "DAA071-T5")
        Dim arc As String = Cabecera(id)("AadReferenceCode") & String.Empty
        Dim lineas As DataTable = New BdgDAALinea().Filter(New FilterItem("IDDaa", id))
        lineas.Columns.Add("IndicadorExcesoDefecto", GetType(Integer))
        lineas.Rows(0)("IndicadorExcesoDefecto") = CInt(enumEMCSIndicadorExcesoDefecto.Defecto)
        lineas.Rows(0)("QExcesoFalta") = 5
        lineas.Rows(0)("RazonInsatisfaccion") = "1"
        Dim datos As New DataCertificadoRecepcionMercancias(id, New Date(2026, 12, 4), "2", "Faltan cinco litros", Nothing, lineas)

        CertificarRecepcion(datos)
        Assert.AreEqual(EstadoDocumento.Recibido, mAgencia.Servidor.Documentos(arc).Estado)
        Assert.AreEqual("2", mAgencia.Servidor.Documentos(arc).ConclusionRecepcion)
        Dim cab As DataRow = Cabecera(id)
        Assert.AreEqual(New Date(2026, 12, 4), CDate(cab("FechaRecepcion")))
        Assert.AreEqual("2", cab("ResultadoRecepcion"))
        Assert.AreEqual(-5, CDbl(New BdgDAALinea().Filter(New FilterItem("IDDaa", id)).Rows(0)("QExcesoFalta")))

        CertificarRecepcion(datos)
        Assert.AreEqual(1, Controles(id).Select("DescError LIKE '*no está en un estado que permita el certificado*'").Length)
    End Sub

    ' A line of an e-DA goes out with its own description, and a line with no wine category nor
    ' operations carries no wine data.
    <Test()> Public Sub LaPartidaLlevaSuDescripcionYSinCategoriaNingunDatoDeVino()
        Dim id As Guid = NuevoDAA("DAA071-T7")
        Dim lin As New BdgDAALinea
        Dim lineas As DataTable = lin.Filter(New FilterItem("IDDaa", id))
        lineas.Rows(0)("CategoriaProductoVitivinicola") = DBNull.Value
        lin.Update(lineas)

        Dim ie815 As Ie815.CD815AType = ExpertisApp.ExecuteTask(Of Guid, Ie815.CD815AType)(AddressOf EMCSIE815VX_DAA_Intra.PrepararMensajeDAAIntracomunitario, id)
        Dim partida = ie815.Body.SubmittedDraftOfEaad.BodyEaad(0)
        Assert.IsNotNull(partida.CommercialDescription, "Descripción comercial de la partida")
        Assert.AreEqual("Vino tinto crianza", partida.CommercialDescription.Value)
        Assert.IsNull(partida.WineProduct)
    End Sub

    ' The cancellation message's header is written in the agency's header namespace.
    <Test()> Public Sub LaCabeceraDeLaAnulacionVaEnElEspacioDeNombresDeLaAgencia()
        Dim id As Guid = NuevoDAA("DAA071-T8")
        EnviarDAA(id, "DAA071-T8")
        Dim cab As New BdgDAACabecera
        Dim dt As DataTable = cab.SelOnPrimaryKey(id)
        dt.Rows(0)("CodigoCancelacion") = "1"
        dt.Rows(0)("DescMotivoCancelacion") = "Pedido anulado por el cliente"
        cab.Update(dt)

        Dim prep As BdgDAAControlEMCS.DataDAACancelIntracomunitarioResult = ExpertisApp.ExecuteTask(Of DataEnviosDAA, BdgDAAControlEMCS.DataDAACancelIntracomunitarioResult)(AddressOf BdgDAAControlEMCS.PrepararMensajeCancelacionDAAIntracomunitario, New DataEnviosDAA(id, "DAA071-T8"))
        Dim doc As New System.Xml.XmlDocument
        doc.Load(prep.RutaFicheroProcesado)
        Dim emisor As System.Xml.XmlNode = doc.DocumentElement.SelectSingleNode("*[local-name()='Header']/*[local-name()='MessageSender']")
        Assert.IsNotNull(emisor)
        Assert.AreEqual("https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi1/emcssw/tmsV32.xsd", emisor.NamespaceURI)
    End Sub

    ' A reply that does not answer the message last sent stores no ARC; the mismatch is kept among
    ' the document's control records.
    <Test()> Public Sub UnaRespuestaQueNoEsDelUltimoEnvioQuedaEnLosControles()
        Dim id As Guid = NuevoDAA("DAA071-T9")
        Dim prep As BdgDAAControlEMCS.DataDAAIntracomunitarioResult = ExpertisApp.ExecuteTask(Of DataEnviosDAA, BdgDAAControlEMCS.DataDAAIntracomunitarioResult)(AddressOf BdgDAAControlEMCS.PrepararMensajeDAAIntracomunitario, New DataEnviosDAA(id, "DAA071-T9"))
        Dim servicio As New Ie815.Ie815V32Service
        servicio.Url = prep.UrlServicio
        Dim rechazo As Ie815.CD704AType = Nothing
        Dim respuesta As Ie815.CD801AType = servicio.Ie815V32(prep.IE815, rechazo)
        respuesta.Header.CorrelationIdentifier = "20260101000000000"
        Dim tratar As New BdgDAAControlEMCS.DataTratarResultadoIE815(id, "DAA071-T9", respuesta, rechazo, prep.RutaFicheroProcesado)
        tratar.MessageIdentifierExpertis = prep.MessageIdentifier
        ExpertisApp.ExecuteTask(Of BdgDAAControlEMCS.DataTratarResultadoIE815, Cyrinex.Expertis.Business.General.LogProcess)(AddressOf BdgDAAControlEMCS.TratarResultadoIE815, tratar)

        Assert.AreEqual(String.Empty, Cabecera(id)("AadReferenceCode") & String.Empty)
        Assert.AreEqual(1, Controles(id).Select("DescError LIKE '*no coincide*'").Length)
    End Sub

    Private Function CertificarRecepcion(ByVal datos As DataCertificadoRecepcionMercancias) As Cyrinex.Expertis.Business.General.LogProcess
        Dim prep As BdgDAAControlEMCS.DataCertificadoRecepcionMercanciasIntracomunitarioResult = ExpertisApp.ExecuteTask(Of DataCertificadoRecepcionMercancias, BdgDAAControlEMCS.DataCertificadoRecepcionMercanciasIntracomunitarioResult)(AddressOf BdgDAAControlEMCS.PrepararMensajeCertificadoRecepcionMercanciasIntracomunitario, datos)
        Dim servicio As New Cyrinex.Expertis.Business.EMCS.IE818_CertRecep_Intra.Ie818V32Service
        servicio.Url = prep.UrlServicio
        Dim rechazo As Cyrinex.Expertis.Business.EMCS.IE818_CertRecep_Intra.CD704AType = Nothing
        Dim respuesta As Cyrinex.Expertis.Business.EMCS.IE818_CertRecep_Intra.CD818AType1 = servicio.Ie818V32(prep.IE818, rechazo)
        Dim tratar As New BdgDAAControlEMCS.DataTratarResultadoIE818(datos.IDDAA, respuesta, rechazo, datos, prep.RutaFicheroProcesado)
        tratar.MessageIdentifierExpertis = prep.MessageIdentifier
        Return ExpertisApp.ExecuteTask(Of BdgDAAControlEMCS.DataTratarResultadoIE818, Cyrinex.Expertis.Business.General.LogProcess)(AddressOf BdgDAAControlEMCS.TratarResultadoIE818, tratar)
    End Function

End Class
