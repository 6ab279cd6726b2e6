Imports Cyrinex.Expertis.Application.ERP.SII

' 055 SII: the register of the period's issued and received invoices as ServiciosSII.SuministroFacturasEmitidas runs it
' (there the certificate is chosen from the user's store, which Mono can't validate for a certificate made
' here): the message built from the invoice as vSIIFE / vSIIFR give it, sent through the switch to the agencies'
' stand-in, and the answer kept with the sending, as the queries screen's grids of issued and received invoices read it.
<TestFixture()> Public Class EnvioFacturasSii2Tests

    Private agencia As AgenciaSII
    Private certificado As X509Certificate2

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
        agencia = New AgenciaSII("http://localhost:8084/")
        agencia.Start()
        certificado = CertificadoPrueba.Crear("A00000000", "Empresa SA")
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        agencia.Stop()
        ShellSession.Close()
    End Sub

    ''' <summary>A sending made by the test, with its lines, as the service records it.</summary>
    Private Shared Function NuevoEnvio() As Guid
        Dim envio As Guid = Guid.NewGuid()
        Dim ce As New SIIControlEnvio
        Dim dt As DataTable = ce.AddNew()
        dt.Rows.Add(envio, Now, CInt(enumSIITipoOperacion.Alta))
        ce.Update(dt)
        Return envio
    End Function

    Private Shared Sub BorrarEnvio(ByVal envio As Guid)
        Dim lineas As New SIIControlEnvioLinea
        lineas.Delete(lineas.Filter(New FilterItem("IDSIIControlEnvio", envio)))
        Dim ce As New SIIControlEnvio
        ce.Delete(ce.SelOnPrimaryKey(envio))
    End Sub

    <Test()> Public Sub LaFacturaEmitidaSePreparaSeEnviaYSuRespuestaQuedaRegistrada()
        Dim preparado As DataSuministroFacturasEmitidasResult = ExpertisApp.ExecuteTask(Of DataSuministroFacturas, DataSuministroFacturasEmitidasResult)(
            AddressOf SIIControlEnvio.PrepararMensajeFacturasEmitidas, New DataSuministroFacturas(enumSIITipoOperacion.Alta, {55101}))
        Assert.IsNotNull(preparado.FrasEmitidas, If(preparado.Log Is Nothing, "", String.Join(" | ", preparado.Log.Errors.Select(Function(e) e.MessageError))))
        Dim registro As FE.LRfacturasEmitidasType = preparado.FrasEmitidas.RegistroLRFacturasEmitidas.Single()
        Assert.AreEqual("A00000000", registro.IDFactura.IDEmisorFactura.NIF)
        Assert.AreEqual("FV055-E1", registro.IDFactura.NumSerieFacturaEmisor)
        Assert.AreEqual("B55000001", registro.FacturaExpedida.Contraparte.Item)
        Assert.AreEqual(FE.TipoPeriodoType.Item01, registro.PeriodoLiquidacion.Periodo)
        Dim desglose As FE.TipoSinDesgloseType = DirectCast(registro.FacturaExpedida.TipoDesglose.Item, FE.TipoSinDesgloseType)
        Assert.AreEqual(100, Double.Parse(desglose.Sujeta.NoExenta.DesgloseIVA.Single().BaseImponible, Globalization.CultureInfo.InvariantCulture))

        Dim c As New ControladorServicio.FacturasEmitidas()
        Dim respuesta As Object = c.SuministroLRFacturasEmitidas(preparado.UrlServicio, certificado, c.ConvertirSuministroFE(preparado.FrasEmitidas))
        Dim convertida As FE.RespuestaLRFEmitidasType = DirectCast(c.ConvertirRespuesta(respuesta, GetType(FE.RespuestaLRFEmitidasType)), FE.RespuestaLRFEmitidasType)
        Assert.AreEqual(FE.EstadoEnvioType.Correcto, convertida.EstadoEnvio)

        Dim envio As Guid = NuevoEnvio()
        Try
            ExpertisApp.ExecuteTask(Of DataTratarRespuestaSuministroFEmitidas, Cyrinex.Expertis.Business.General.LogProcess)(AddressOf SIIControlEnvio.TratarMensajeFacturasEmitidas,
                New DataTratarRespuestaSuministroFEmitidas(envio, "respuesta.xml", convertida, preparado.FrasExpertis))
            Dim lineas As DataTable = New BE.DataEngine().Filter("vSIIFECIExpertis", New NumberFilterItem("IDFactura", 55101))
            Assert.AreEqual(1, lineas.Rows.Count)
            Assert.AreEqual(CInt(FE.EstadoRegistroType.Correcto), CInt(lineas.Rows(0)("EstadoRegistro")))
            Assert.AreEqual(convertida.CSV, CStr(lineas.Rows(0)("CSV")))
        Finally
            BorrarEnvio(envio)
        End Try
    End Sub

    <Test()> Public Sub LaFacturaRecibidaSePreparaSeEnviaYSuRespuestaQuedaRegistrada()
        ' The received invoices' register (ServiciosSII.SuministroFacturasRecibidas): the supplier as issuer,
        ' its own number and date, the VAT deducted.
        Dim preparado As DataSuministroFacturasRecibidasResult = ExpertisApp.ExecuteTask(Of DataSuministroFacturas, DataSuministroFacturasRecibidasResult)(
            AddressOf SIIControlEnvio.PrepararMensajeFacturasRecibidas, New DataSuministroFacturas(enumSIITipoOperacion.Alta, {55102}))
        Assert.IsNotNull(preparado.FrasRecibidas, If(preparado.Log Is Nothing, "", String.Join(" | ", preparado.Log.Errors.Select(Function(e) e.MessageError))))
        Dim registro As FR.LRFacturasRecibidasType = preparado.FrasRecibidas.RegistroLRFacturasRecibidas.Single()
        Assert.AreEqual("P-R1", registro.IDFactura.NumSerieFacturaEmisor)
        Assert.AreEqual("B01500001", registro.IDFactura.IDEmisorFactura.Item)
        Assert.AreEqual(42, Double.Parse(registro.FacturaRecibida.CuotaDeducible, Globalization.CultureInfo.InvariantCulture))

        Dim c As New ControladorServicio.FacturasRecibidas()
        Dim respuesta As Object = c.SuministroLRFacturasRecibidas(preparado.UrlServicio, certificado, c.ConvertirSuministroFR(preparado.FrasRecibidas))
        Dim convertida As FR.RespuestaLRFRecibidasType = DirectCast(c.ConvertirRespuesta(respuesta, GetType(FR.RespuestaLRFRecibidasType)), FR.RespuestaLRFRecibidasType)
        Assert.AreEqual(FR.EstadoEnvioType.Correcto, convertida.EstadoEnvio)

        Dim envio As Guid = NuevoEnvio()
        Try
            ExpertisApp.ExecuteTask(Of DataTratarRespuestaSuministroFRecibidas, Cyrinex.Expertis.Business.General.LogProcess)(AddressOf SIIControlEnvio.TratarMensajeFacturasRecibidas,
                New DataTratarRespuestaSuministroFRecibidas(envio, "respuesta.xml", convertida, preparado.FrasExpertis))
            Dim lineas As DataTable = New BE.DataEngine().Filter("vSIIFRCIExpertis", New NumberFilterItem("IDFactura", 55102))
            Assert.AreEqual(1, lineas.Rows.Count)
            Assert.AreEqual(CInt(FR.EstadoRegistroType.Correcto), CInt(lineas.Rows(0)("EstadoRegistro")))
        Finally
            BorrarEnvio(envio)
        End Try
    End Sub

End Class
