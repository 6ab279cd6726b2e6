Imports Cyrinex.Expertis.Application.ERP.SII

' 055 SII: the issued invoices' messages the SII screens' services send (ServiciosSII through the switch
' ControladorServicio.FacturasEmitidas), to the agencies' stand-in (stubs/SII) at the address of the
' settings list of the company's agency, with a certificate made at run time: a register of invoices
' (with an invalid one), a duplicate, a change and a query of the period; and the same register sent to a
' regional agency (Bizkaia) in its own contract; and the VIES check of a customer's intra-community VAT number
' (204's mass check of identity documents), answered by the same stand-in. ServiciosSII's own calls send the
' seeded records with that certificate, put in the user's store as a trusted one and named by the SII
' parameters: issued and received invoices (their keys, breakdowns, imports and reverse charge) and their
' cancellations, intra-community operations and payments.
<TestFixture()> Public Class EnviosSIITests

    Private agencia As AgenciaSII
    Private certificado As X509Certificate2
    Private carpeta As String

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
        agencia = New AgenciaSII("http://localhost:8084/")
        agencia.Start()
        certificado = CertificadoPrueba.Crear("B99999999", "Empresa de pruebas SII")
        CertificadoPrueba.Instalar(certificado)
        Parametro("SIISNCERT", certificado.SerialNumber)
        carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "sii-" & Guid.NewGuid.ToString("N"))
        Parametro("SIIAPPFICH", carpeta)
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        CertificadoPrueba.Quitar(certificado)
        Parametro("SIISNCERT", "0")
        Parametro("SIIAPPFICH", "FicherosSII")
        If IO.Directory.Exists(carpeta) Then IO.Directory.Delete(carpeta, True)
        agencia.Stop()
        ShellSession.Close()
    End Sub

    Private Shared Function Url() As String
        Return ExpertisApp.ExecuteTask(Of enumSIIServicios, String)(AddressOf SIIGeneral.GetUrlService, enumSIIServicios.FacturasEmitidas)
    End Function

    Private Shared Function Registro(ByVal nif As String, ByVal numero As String, Optional ByVal periodo As FE.TipoPeriodoType = FE.TipoPeriodoType.Item03) As FE.LRfacturasEmitidasType
        Dim r As New FE.LRfacturasEmitidasType()
        r.PeriodoLiquidacion = New FE.RegistroSiiPeriodoLiquidacion()
        r.PeriodoLiquidacion.Ejercicio = "2026"
        r.PeriodoLiquidacion.Periodo = periodo
        r.IDFactura = New FE.IDFacturaExpedidaType()
        r.IDFactura.IDEmisorFactura = New FE.IDFacturaExpedidaTypeIDEmisorFactura()
        r.IDFactura.IDEmisorFactura.NIF = nif
        r.IDFactura.NumSerieFacturaEmisor = numero
        r.IDFactura.FechaExpedicionFacturaEmisor = "15-03-2026"
        r.FacturaExpedida = New FE.FacturaExpedidaType()
        r.FacturaExpedida.DescripcionOperacion = "Venta de mercaderías"
        r.FacturaExpedida.ImporteTotal = "121.00"
        Return r
    End Function

    Private Shared Function Mensaje(ByVal tipo As FE.ClaveTipoComunicacionType, ByVal ParamArray registros() As FE.LRfacturasEmitidasType) As FE.SuministroLRFacturasEmitidas
        Dim m As New FE.SuministroLRFacturasEmitidas()
        m.Cabecera = New FE.CabeceraSii()
        m.Cabecera.Titular = New FE.PersonaFisicaJuridicaESType()
        m.Cabecera.Titular.NIF = "B99999999"
        m.Cabecera.Titular.NombreRazon = "Empresa de pruebas SII"
        m.Cabecera.TipoComunicacion = tipo
        m.RegistroLRFacturasEmitidas = registros
        Return m
    End Function

    Private Function Enviar(ByVal m As FE.SuministroLRFacturasEmitidas) As FE.RespuestaLRFEmitidasType
        Dim c As New ControladorServicio.FacturasEmitidas()
        Dim respuesta As Object = c.SuministroLRFacturasEmitidas(Url(), certificado, c.ConvertirSuministroFE(m))
        Return DirectCast(c.ConvertirRespuesta(respuesta, GetType(FE.RespuestaLRFEmitidasType)), FE.RespuestaLRFEmitidasType)
    End Function

    Private Function Consultar() As FE.RespuestaConsultaLRFacturasEmitidasType
        Dim q As New FE.LRConsultaEmitidasType()
        q.Cabecera = New FE.CabeceraConsultaSii()
        q.Cabecera.Titular = New FE.PersonaFisicaJuridicaUnicaESType()
        q.Cabecera.Titular.NIF = "B99999999"
        q.Cabecera.Titular.NombreRazon = "Empresa de pruebas SII"
        q.FiltroConsulta = New FE.LRFiltroEmitidasType()
        q.FiltroConsulta.PeriodoLiquidacion = New FE.RegistroSiiPeriodoLiquidacion()
        q.FiltroConsulta.PeriodoLiquidacion.Ejercicio = "2026"
        q.FiltroConsulta.PeriodoLiquidacion.Periodo = FE.TipoPeriodoType.Item03
        Dim c As New ControladorServicio.FacturasEmitidas()
        Dim respuesta As Object = c.ConsultaLRFacturasEmitidas(Url(), certificado, c.ConvertirConsultaFE(q))
        Return DirectCast(c.ConvertirRespuesta(respuesta, GetType(FE.RespuestaConsultaLRFacturasEmitidasType)), FE.RespuestaConsultaLRFacturasEmitidasType)
    End Function

    ''' <summary>Takes a sending made by a test out of the database (its lines' details, its lines and itself).</summary>
    Private Shared Sub BorrarEnvio(ByVal envio As Guid)
        Dim lineas As New SIIControlEnvioLinea
        Dim dtLineas As DataTable = lineas.Filter(New FilterItem("IDSIIControlEnvio", envio))
        For Each l As DataRow In dtLineas.Rows
            Dim detalle As New SIIControlEnvioLineaDetalle
            detalle.Delete(detalle.Filter(New FilterItem("IDSIIControlEnvioLinea", l("IDSIIControlEnvioLinea"))))
        Next
        lineas.Delete(dtLineas)
        Dim ce As New SIIControlEnvio
        ce.Delete(ce.SelOnPrimaryKey(envio))
    End Sub

    Private Shared Sub Parametro(ByVal id As String, ByVal valor As String)
        Dim p As New SIIParametro
        Dim dt As DataTable = p.SelOnPrimaryKey(id)
        dt.Rows(0)("Valor") = valor
        p.Update(dt)
    End Sub

    ''' <summary>The SII screens' services, which present the run's certificate once Mono trusts it.</summary>
    Private Function Servicios() As ServiciosSII
        Dim sinConfianza As String = CertificadoPrueba.SinConfianza(certificado)
        Assert.IsNull(sinConfianza, "Mono no valida aquí el certificado de la prueba: " & sinConfianza)
        Return New ServiciosSII()
    End Function

    ''' <summary>The record the agency holds of this invoice number (of any book), or Nothing.</summary>
    Private Function Registrado(ByVal numero As String) As Object
        Return agencia.Libros().SelectMany(Function(l) agencia.Registros(l)).Where(Function(r) r.Clave.Contains("=" & numero & "|")).Select(Function(r) r.Datos).SingleOrDefault()
    End Function

    ''' <summary>The numbers of the records a service's log says were accepted, after its errors (none expected).</summary>
    Private Shared Function Aceptados(ByVal log As Cyrinex.Expertis.Business.General.LogProcess) As List(Of String)
        Assert.IsNotNull(log)
        Assert.IsEmpty(log.Errors, String.Join(" | ", log.Errors.Select(Function(e) e.MessageError)))
        Return log.CreatedElements.Select(Function(c) c.NElement).ToList()
    End Function

    <Test()> Public Sub LasFacturasSeRegistranSeRechazanLasInvalidasYLasDuplicadasYSeConsultan()
        ' A register of two invoices, one without a valid NIF: the agency keeps the good one.
        Dim r As FE.RespuestaLRFEmitidasType = Enviar(Mensaje(FE.ClaveTipoComunicacionType.A0, Registro("B12345678", "FV-55/1"), Registro("B1", "FV-55/2")))
        Assert.AreEqual(FE.EstadoEnvioType.ParcialmenteCorrecto, r.EstadoEnvio)
        StringAssert.StartsWith("SIISTANDIN", r.CSV)
        Assert.AreEqual("FV-55/1", r.RespuestaLinea(0).IDFactura.NumSerieFacturaEmisor)
        Assert.AreEqual(FE.EstadoRegistroType.Correcto, r.RespuestaLinea(0).EstadoRegistro)
        Assert.AreEqual(FE.EstadoRegistroType.Incorrecto, r.RespuestaLinea(1).EstadoRegistro)
        Assert.AreEqual(CStr(AgenciaSII.ErrorValorIncorrecto), r.RespuestaLinea(1).CodigoErrorRegistro)

        ' The same invoice again is a duplicate; as a change (A1) it is taken.
        r = Enviar(Mensaje(FE.ClaveTipoComunicacionType.A0, Registro("B12345678", "FV-55/1")))
        Assert.AreEqual(FE.EstadoEnvioType.Incorrecto, r.EstadoEnvio)
        Assert.AreEqual(CStr(AgenciaSII.ErrorDuplicado), r.RespuestaLinea(0).CodigoErrorRegistro)
        r = Enviar(Mensaje(FE.ClaveTipoComunicacionType.A1, Registro("B12345678", "FV-55/1"), Registro("B12345678", "FV-55/9")))
        Assert.AreEqual(FE.EstadoRegistroType.Correcto, r.RespuestaLinea(0).EstadoRegistro)
        Assert.AreEqual(CStr(AgenciaSII.ErrorNoExiste), r.RespuestaLinea(1).CodigoErrorRegistro)

        ' The query of the period answers the invoice held.
        Dim q As FE.RespuestaConsultaLRFacturasEmitidasType = Consultar()
        Assert.AreEqual(FE.ResultadoConsultaType.ConDatos, q.ResultadoConsulta)
        Assert.AreEqual(1, q.RegistroRespuestaConsultaLRFacturasEmitidas.Length)
        Assert.AreEqual("FV-55/1", q.RegistroRespuestaConsultaLRFacturasEmitidas(0).IDFactura.NumSerieFacturaEmisor)
    End Sub

    <Test()> Public Sub UnaFacturaSinClaveSeRegistraConLaDeSuRegimenYSuBajaLaQuitaDelPeriodo()
        ' An invoice under cash-basis VAT without special regime key: SuministroFacturasEmitidas gives it the cash
        ' regime's key (07, by vSIIFEClavesRegEspecial), keeps it on the invoice and sends it; BajasFacturasEmitidas
        ' (vSIIFEBajaSII) cancels it and the agency's book of the period no longer holds it.
        Dim s As ServiciosSII = Servicios()
        CollectionAssert.AreEqual({"FV055-E2"}, Aceptados(s.SuministroFacturasEmitidas(enumSIITipoOperacion.Alta, {55103})))
        Assert.AreEqual("Item07", Registrado("FV055-E2").FacturaExpedida.ClaveRegimenEspecialOTrascendencia.ToString())
        Assert.AreEqual("07", New BE.DataEngine().Filter("tbFacturaVentaCabecera", New NumberFilterItem("IDFactura", 55103)).Rows(0)("IDClaveRegimenEspecial"))

        CollectionAssert.AreEqual({"FV055-E2"}, Aceptados(s.BajasFacturasEmitidas({55103})))
        Assert.IsNull(Registrado("FV055-E2"))
    End Sub

    <Test()> Public Sub UnServicioAUnClienteComunitarioYUnaDevolucionDeIVADeViajerosSeRegistran()
        ' A French customer's invoice of a service is broken down by kind of operation (vSIIFEDesgloseIVAServicios);
        ' a travellers' VAT refund goes on its own, as the refunds' register (A5, vSIICabeceraAltasViajeros).
        Dim s As ServiciosSII = Servicios()
        CollectionAssert.AreEqual({"FV055-E3"}, Aceptados(s.SuministroFacturasEmitidas(enumSIITipoOperacion.Alta, {55104})))
        Dim desglose As Object = Registrado("FV055-E3").FacturaExpedida.TipoDesglose.Item
        Assert.IsNull(desglose.Entrega)
        Assert.AreEqual(63, Double.Parse(desglose.PrestacionServicios.Sujeta.NoExenta.DesgloseIVA(0).CuotaRepercutida, Globalization.CultureInfo.InvariantCulture))
        CollectionAssert.AreEqual({"FV055-V1"}, Aceptados(s.SuministroFacturasEmitidas(enumSIITipoOperacion.Alta, {55105})))
        Assert.IsNotNull(Registrado("FV055-V1"))
    End Sub

    <Test()> Public Sub UnaImportacionYUnaFacturaConInversionDelSujetoPasivoSeRegistranYSeDanDeBaja()
        ' SuministroFacturasRecibidas: the import is an F5 (worked out with its key, vSIIFRClavesRegEspecial) with its
        ' customs invoice's VAT (vSIIFRDesgloseIVADUA); the reverse charge is its own breakdown (vSIIFRISP).
        ' BajasFacturasRecibidas (vSIIFRBajaSII) cancels both.
        Dim s As ServiciosSII = Servicios()
        CollectionAssert.AreEquivalent({"P-IMP1", "P-ISP1"}, Aceptados(s.SuministroFacturasRecibidas(enumSIITipoOperacion.Alta, {55107, 55108})))
        Dim importacion As Object = Registrado("P-IMP1").FacturaRecibida
        Assert.AreEqual("F5", importacion.TipoFactura.ToString())
        Assert.AreEqual(210, Double.Parse(importacion.DesgloseFactura.DesgloseIVA(0).CuotaSoportada, Globalization.CultureInfo.InvariantCulture))
        Dim isp As Object = Registrado("P-ISP1").FacturaRecibida.DesgloseFactura
        Assert.IsNull(isp.DesgloseIVA)
        Assert.AreEqual(105, Double.Parse(isp.InversionSujetoPasivo(0).CuotaSoportada, Globalization.CultureInfo.InvariantCulture))

        CollectionAssert.AreEquivalent({"P-IMP1", "P-ISP1"}, Aceptados(s.BajasFacturasRecibidas({55107, 55108})))
        Assert.IsNull(Registrado("P-IMP1"))
        Assert.IsNull(Registrado("P-ISP1"))
    End Sub

    <Test()> Public Sub UnaFacturaRecibidaRectificativaTomaLaClaveDeLasRecibidas()
        ' A received invoice that rectifies another is typed with the received invoices' rectifying key (SIIFRRECTI).
        Parametro("SIIFRRECTI", "R4")
        Try
            Assert.AreEqual("R4", ExpertisApp.ExecuteTask(Of SIIGeneral.DataGetClaveTipoFactura, String)(AddressOf SIIGeneral.GetClaveTipoFactura,
                New SIIGeneral.DataGetClaveTipoFactura(Cyrinex.Expertis.Business.BusinessEnum.Circuito.Compras, 55108, 0, 55107, False, False)))
        Finally
            Parametro("SIIFRRECTI", "R1")
        End Try
    End Sub

    <Test()> Public Sub LaOperacionIntracomunitariaSeRegistraYSeDaDeBaja()
        ' The goods a German supplier sent for repair (vSIIFIntra): its VAT number as issuer, the operation's kind
        ' and the goods; BajasOpIntracomunitarias (vSIIFIntraBajaSII) cancels it.
        Dim s As ServiciosSII = Servicios()
        CollectionAssert.AreEqual({"RE-7"}, Aceptados(s.SuministroOpIntracomunitarias(enumSIITipoOperacion.Alta, {"55109"})))
        Dim op As Object = Registrado("RE-7")
        Assert.AreEqual("DE123456789", op.IDFactura.IDEmisorFactura.Item.ID)
        Assert.AreEqual("A", op.OperacionIntracomunitaria.TipoOperacion.ToString())
        Assert.AreEqual("Torno para reparación", op.OperacionIntracomunitaria.DescripcionBienes)

        CollectionAssert.AreEqual({"RE-7"}, Aceptados(s.BajasOpIntracomunitarias({"55109"})))
        Assert.IsNull(Registrado("RE-7"))
    End Sub

    <Test()> Public Sub ElPagoDeUnaFacturaRecibidaSeRegistraConSuFechaEImporte()
        ' SuministroPagosRecibidos (vSIIPagos): the invoice as its supplier issued it, the payment's date and amount.
        Dim s As ServiciosSII = Servicios()
        CollectionAssert.AreEqual({"P-R1"}, Aceptados(s.SuministroPagosRecibidos(enumSIITipoOperacion.Alta, {5510201})))
        Dim pago As Object = Registrado("P-R1").Pagos(0)
        Assert.AreEqual(242, Double.Parse(pago.Importe, Globalization.CultureInfo.InvariantCulture))
        Assert.AreEqual(New Date(Today.Year, 2, 20).ToString("dd-MM-yyyy"), pago.Fecha)
    End Sub

    <Test()> Public Sub UnaEmpresaDeBizkaiaEnviaSusFacturasASuHaciendaEnSuContrato()
        Parametro("SIIHACIEN", CStr(enumSIIHacienda.Bizkaia))
        Try
            Dim r As FE.RespuestaLRFEmitidasType = Enviar(Mensaje(FE.ClaveTipoComunicacionType.A0, Registro("B48000001", "FVB-1")))
            Assert.AreEqual(FE.EstadoEnvioType.Correcto, r.EstadoEnvio)
            Assert.AreEqual("FVB-1", r.RespuestaLinea(0).IDFactura.NumSerieFacturaEmisor)
            ' Bizkaia's book holds it, the state agency's doesn't.
            Assert.AreEqual(1, agencia.Registros(GetType(FE.bizkaia.siiService).Namespace).Count)
            Assert.AreEqual(0, agencia.Registros(GetType(FE.siiService).Namespace).Where(Function(x) x.Clave.Contains("FVB-1")).Count)
        Finally
            Parametro("SIIHACIEN", CStr(enumSIIHacienda.Estatal))
        End Try
    End Sub

    <Test()> Public Sub ElNIFIntracomunitarioDelClienteSeCompruebaEnElVIES()
        ' The VIES address is a setting of 204 (its default is the EU's); here it names the stand-in.
        Dim ajustes As System.Configuration.ApplicationSettingsBase = DirectCast(Type.GetType("Cyrinex.Expertis.Business.ActualizacionesDirectas.My.MySettings, Expertis.Business.ActualizacionesDirectas", True).GetProperty("Default").GetValue(Nothing, Nothing), System.Configuration.ApplicationSettingsBase)
        Dim anterior As Object = ajustes("Expertis_Business_ActualizacionesDirectas_Servicio_VIES_checkVatService")
        ajustes("Expertis_Business_ActualizacionesDirectas_Servicio_VIES_checkVatService") = "http://localhost:8084/vies/checkVatService"
        Try
            Dim datos As New Cyrinex.Expertis.Business.ActualizacionesDirectas.ValidacionDocumentoIdentificativo.DataValidacionDocumentoIdentificativoMasivo(
                "tbMaestroCliente", "IDCliente", New Object() {"C055VIES", "C055VIES2"}, FilterType.String)
            Dim log As Cyrinex.Expertis.Business.General.LogProcess = ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.ActualizacionesDirectas.ValidacionDocumentoIdentificativo.DataValidacionDocumentoIdentificativoMasivo, Cyrinex.Expertis.Business.General.LogProcess)(
                AddressOf Cyrinex.Expertis.Business.ActualizacionesDirectas.ValidacionDocumentoIdentificativo.ValidacionDocumentoIdentificativoMasivo, datos)
            CollectionAssert.AreEqual(New Object() {"C055VIES"}, log.CreatedElements.Select(Function(c) c.IDElement).ToArray())
            Assert.AreEqual("C055VIES2", log.Errors.Single().Elements)
            StringAssert.Contains("no figura en el VIES", log.Errors.Single().MessageError)
        Finally
            ajustes("Expertis_Business_ActualizacionesDirectas_Servicio_VIES_checkVatService") = anterior
        End Try
    End Sub

    <Test()> Public Sub ElBienDeInversionSePreparaSeEnviaYSuRespuestaQuedaRegistrada()
        ' The investment goods' register as the screen's "Altas Bienes Inversión" runs it (ServiciosSII
        ' .SuministroBienesInversion: there the certificate is chosen from the user's store, which Mono
        ' can't validate for a certificate made here): the message of the good from its invoice, the
        ' sending through the switch, and the answer kept with the sending.
        Dim preparado As DataSuministroBienesInversionResult = ExpertisApp.ExecuteTask(Of DataSuministroBienesInversion, DataSuministroBienesInversionResult)(
            AddressOf SIIControlEnvio.PrepararMensajeBienesInversion, New DataSuministroBienesInversion(enumSIITipoOperacion.Alta, {"55001"}))
        Dim registro As BienesInversion.LRBienesInversionType = preparado.BienesInv.RegistroLRBienesInversion.Single()
        Assert.AreEqual("P-BI1", registro.IDFactura.NumSerieFacturaEmisor)
        Assert.AreEqual("A00000000", preparado.BienesInv.Cabecera.Titular.NIF)

        Dim c As New ControladorServicio.BienesInversion()
        Dim respuesta As Object = c.SuministroLRBienesInversion(preparado.UrlServicio, certificado, c.ConvertirSuministroBienes(preparado.BienesInv))
        Dim convertida As BienesInversion.RespuestaLRBienesInversionType = DirectCast(c.ConvertirRespuesta(respuesta, GetType(BienesInversion.RespuestaLRBienesInversionType)), BienesInversion.RespuestaLRBienesInversionType)
        Assert.AreEqual(BienesInversion.EstadoEnvioType.Correcto, convertida.EstadoEnvio)

        Dim envio As Guid = Guid.NewGuid()
        Dim ce As New SIIControlEnvio
        Dim dt As DataTable = ce.AddNew()
        dt.Rows.Add(envio, Now, CInt(enumSIITipoOperacion.Alta))
        ce.Update(dt)
        Try
            ExpertisApp.ExecuteTask(Of DataTratarRespuestaSuministroBienesInversion, Cyrinex.Expertis.Business.General.LogProcess)(AddressOf SIIControlEnvio.TratarMensajeBienesInversion,
                New DataTratarRespuestaSuministroBienesInversion(envio, "respuesta.xml", convertida, preparado.BienesInvExpertis))
            Dim lineas As DataTable = New BE.DataEngine().Filter("vSIIFBICIExpertis", New NumberFilterItem("IDFactura", 55001))
            Assert.AreEqual(1, lineas.Rows.Count)
            Assert.AreEqual(CInt(BienesInversion.EstadoRegistroType.Correcto), CInt(lineas.Rows(0)("EstadoRegistro")))
        Finally
            BorrarEnvio(envio)
        End Try
    End Sub

    <Test()> Public Sub LosCobrosEnMetalicoDelClienteSeEnvianYSuRespuestaQuedaRegistrada()
        ' The cash collections' register as the screen's action runs it (ServiciosSII.SuministroCobrosMetalico):
        ' the customer's collections of the year, sent as a record of operations of tax significance.
        Dim preparado As DataSuministroCobrosMetalicoResult = ExpertisApp.ExecuteTask(Of DataSuministroIdentificadores, DataSuministroCobrosMetalicoResult)(
            AddressOf SIIControlEnvio.PrepararMensajeCobrosMetalico, New DataSuministroIdentificadores(enumSIITipoOperacion.Alta, {"C131CLI-2026"}))
        Assert.IsNotNull(preparado.OpTrascenTributaria, If(preparado.Log Is Nothing, "", String.Join(" | ", preparado.Log.Errors.Select(Function(e) e.MessageError))))
        Dim c As New ControladorServicio.OpTrascendenciaTributaria()
        Dim respuesta As Object = c.SuministroLRCobrosMetalico(preparado.UrlServicio, certificado, c.ConvertirSuministroOpTrib(preparado.OpTrascenTributaria))
        Dim convertida As OpTrascendenciaTributaria.RespuestaLRIMetalicoType = DirectCast(c.ConvertirRespuesta(respuesta, GetType(OpTrascendenciaTributaria.RespuestaLRIMetalicoType)), OpTrascendenciaTributaria.RespuestaLRIMetalicoType)
        Assert.AreEqual(OpTrascendenciaTributaria.EstadoEnvioType.Correcto, convertida.EstadoEnvio)

        Dim envio As Guid = Guid.NewGuid()
        Dim ce As New SIIControlEnvio
        Dim dt As DataTable = ce.AddNew()
        dt.Rows.Add(envio, Now, CInt(enumSIITipoOperacion.Alta))
        ce.Update(dt)
        Try
            ExpertisApp.ExecuteTask(Of DataTratarRespuestaSuministroCobrosMetalico, Cyrinex.Expertis.Business.General.LogProcess)(AddressOf SIIControlEnvio.TratarMensajeCobrosMetalico,
                New DataTratarRespuestaSuministroCobrosMetalico(envio, "respuesta.xml", convertida, preparado.OpTrascenTributariaExpertis))
            ' The customer's record of the year is now sent: the screen's default (not accepted yet) no longer lists it.
            Dim registro As DataTable = New BE.DataEngine().Filter("vSIICICobrosMetalico", New StringFilterItem("ID", "C131CLI-2026"))
            Assert.AreEqual(1, CInt(registro.Rows(0)("Situacion")))
        Finally
            BorrarEnvio(envio)
        End Try
    End Sub

    <Test()> Public Sub ElCobroDeUnaFacturaEmitidaSeEnviaYSuRespuestaQuedaRegistrada()
        ' The collections' register as CICobrosEmitidos's action runs it (ServiciosSII.SuministroCobrosEmitidos):
        ' the invoice the collection pays, as the company issued it, with the collection's date and amount.
        Dim preparado As DataSuministroCobrosEmitidosResult = ExpertisApp.ExecuteTask(Of DataSuministroVencimientos, DataSuministroCobrosEmitidosResult)(
            AddressOf SIIControlEnvio.PrepararMensajeCobrosEmitidos, New DataSuministroVencimientos(enumSIITipoOperacion.Alta, {1310003}))
        Assert.IsNotNull(preparado.VtosEmitidos, If(preparado.Log Is Nothing, "", String.Join(" | ", preparado.Log.Errors.Select(Function(e) e.MessageError))))
        Dim registro As CobrosEmitidos.LRCobrosEmitidasType = preparado.VtosEmitidos.RegistroLRCobros.Single()
        Assert.AreEqual("A00000000", registro.IDFactura.IDEmisorFactura.NIF)
        Assert.AreEqual(300, Double.Parse(registro.Cobros.Single().Importe, Globalization.CultureInfo.InvariantCulture))

        Dim c As New ControladorServicio.CobrosEmitidos()
        Dim respuesta As Object = c.SuministroLRCobrosEmitidas(preparado.UrlServicio, certificado, c.ConvertirSuministroCobros(preparado.VtosEmitidos))
        Dim convertida As CobrosEmitidos.RespuestaLRCobrosEmitidasType = DirectCast(c.ConvertirRespuesta(respuesta, GetType(CobrosEmitidos.RespuestaLRCobrosEmitidasType)), CobrosEmitidos.RespuestaLRCobrosEmitidasType)
        Assert.AreEqual(CobrosEmitidos.EstadoEnvioType.Correcto, convertida.EstadoEnvio)

        Dim envio As Guid = Guid.NewGuid()
        Dim ce As New SIIControlEnvio
        Dim dt As DataTable = ce.AddNew()
        dt.Rows.Add(envio, Now, CInt(enumSIITipoOperacion.Alta))
        ce.Update(dt)
        Try
            ExpertisApp.ExecuteTask(Of DataTratarRespuestaSuministroCobrosEmitidos, Cyrinex.Expertis.Business.General.LogProcess)(AddressOf SIIControlEnvio.TratarMensajeCobrosEmitidos,
                New DataTratarRespuestaSuministroCobrosEmitidos(envio, "respuesta.xml", convertida, preparado.VtosExpertis))
            Dim lineas As DataTable = New BE.DataEngine().Filter("vSIICobrosCIExpertis", New NumberFilterItem("IDCobro", 1310003))
            Assert.AreEqual(1, lineas.Rows.Count)
            Assert.AreEqual(CInt(CobrosEmitidos.EstadoRegistroType.Correcto), CInt(lineas.Rows(0)("EstadoRegistro")))
        Finally
            BorrarEnvio(envio)
        End Try
    End Sub

    <Test()> Public Sub LaConsultaDelPeriodoQuePreparaLaPantallaDevuelveLasFacturasRegistradas()
        ' The query CIConsultasSII sends (ServiciosSII.ConsultaFacturasEmitidas): the company's header and the
        ' period asked, answered with the invoices the agency holds of that period.
        Enviar(Mensaje(FE.ClaveTipoComunicacionType.A0, Registro("B12345678", "FV-55/7", FE.TipoPeriodoType.Item05)))
        Dim preparado As DataConsultaFacturasEmitidasResult = ExpertisApp.ExecuteTask(Of DataConsultaSII, DataConsultaFacturasEmitidasResult)(
            AddressOf SIIControlEnvio.PrepararMensajeConsultaFacturasEmitidas, New DataConsultaSII("2026", "05"))
        Assert.AreEqual("A00000000", preparado.FrasEmitidas.Cabecera.Titular.NIF)
        Dim c As New ControladorServicio.FacturasEmitidas()
        Dim respuesta As FE.RespuestaConsultaLRFacturasEmitidasType = DirectCast(c.ConvertirRespuesta(c.ConsultaLRFacturasEmitidas(preparado.UrlServicio, certificado, c.ConvertirConsultaFE(preparado.FrasEmitidas)), GetType(FE.RespuestaConsultaLRFacturasEmitidasType)), FE.RespuestaConsultaLRFacturasEmitidasType)
        Assert.AreEqual(FE.ResultadoConsultaType.ConDatos, respuesta.ResultadoConsulta)
        CollectionAssert.Contains(respuesta.RegistroRespuestaConsultaLRFacturasEmitidas.Select(Function(r) r.IDFactura.NumSerieFacturaEmisor).ToList(), "FV-55/7")
        ' Another period has none of them.
        preparado = ExpertisApp.ExecuteTask(Of DataConsultaSII, DataConsultaFacturasEmitidasResult)(
            AddressOf SIIControlEnvio.PrepararMensajeConsultaFacturasEmitidas, New DataConsultaSII("2026", "06"))
        respuesta = DirectCast(c.ConvertirRespuesta(c.ConsultaLRFacturasEmitidas(preparado.UrlServicio, certificado, c.ConvertirConsultaFE(preparado.FrasEmitidas)), GetType(FE.RespuestaConsultaLRFacturasEmitidasType)), FE.RespuestaConsultaLRFacturasEmitidasType)
        Assert.AreEqual(FE.ResultadoConsultaType.SinDatos, respuesta.ResultadoConsulta)
    End Sub

    <Test()> Public Sub LaRespuestaDeUnaFacturaConServiciosYEntregasSumaAmbasBases()
        ' A queried invoice broken down by operation type: its services and its deliveries both count
        ' in the bases and quotas shown (ConsultaFacturasEmitidas.PrepararDatosFactura).
        Dim servicios As New FE.TipoSinDesglosePrestacionType With {.Sujeta = New FE.SujetaPrestacionType With {.NoExenta = New FE.SujetaPrestacionTypeNoExenta With {
            .DesgloseIVA = {New FE.DetalleIVAEmitidaPrestacionType With {.BaseImponible = "100", .CuotaRepercutida = "21"}}}}}
        Dim entregas As New FE.TipoSinDesgloseType With {.Sujeta = New FE.SujetaType With {.NoExenta = New FE.SujetaTypeNoExenta With {
            .DesgloseIVA = {New FE.DetalleIVAEmitidaType With {.BaseImponible = "50", .CuotaRepercutida = "5"}}}}}
        Dim factura As New FE.FacturaRespuestaExpedidaType With {.TipoDesglose = New FE.FacturaRespuestaExpedidaTypeTipoDesglose With {
            .Item = New FE.TipoConDesgloseType With {.PrestacionServicios = servicios, .Entrega = entregas}}}
        Dim consulta As New ConsultaFacturasEmitidas()
        Dim fila As DataRow = consulta.GetDtRespuestaFacturas().NewRow()
        consulta.PrepararDatosFactura(New ConsultaFacturasEmitidas.DataPrepararDatosFactura(factura, fila), New Hashtable)
        Assert.AreEqual(150, CDbl(fila("BaseImponible")))
        Assert.AreEqual(26, CDbl(fila("CuotaRepercutida")))
    End Sub

    <Test()> Public Sub LaConsultaDePagosPideLaPaginaSiguienteConLaClaveQueDaLaRespuesta()
        ' CIConsultasSII's payments query (ServiciosSII.ConsultaPagosRecibidos) of an invoice whose payments the agency
        ' answers in pages: the first says more follow and gives the key of the next, which the next request carries;
        ' the page of that key is the last. (This agency answers the first page to a request without that key, and
        ' stops paging at the fifth request.)
        Dim claves As New List(Of String)
        Dim pagos As New Net.HttpListener()
        pagos.Prefixes.Add("http://localhost:8084/sii/fact/ws/SuministroPagosRecibidas/")
        pagos.Start()
        Dim hilo As New Threading.Thread(
            Sub()
                Try
                    Do
                        Dim ctx As Net.HttpListenerContext = pagos.GetContext()
                        Dim clave As String = Text.RegularExpressions.Regex.Match(New IO.StreamReader(ctx.Request.InputStream).ReadToEnd(), "ClavePaginacion>([^<]*)<").Groups(1).Value
                        claves.Add(clave)
                        Dim r As New PagosRecibidos.RespuestaConsultaPagosType With {.ResultadoConsulta = PagosRecibidos.ResultadoConsultaType.SinDatos, .ClavePaginacion = 7, .ClavePaginacionSpecified = True,
                            .IndicadorPaginacion = If(clave = "7" OrElse claves.Count = 5, PagosRecibidos.IndicadorPaginacionType.N, PagosRecibidos.IndicadorPaginacionType.S)}
                        Dim texto As New IO.StringWriter()
                        Using w As Xml.XmlWriter = Xml.XmlWriter.Create(texto, New Xml.XmlWriterSettings With {.OmitXmlDeclaration = True})
                            Call New Xml.Serialization.XmlSerializer(r.GetType(), New Xml.Serialization.XmlRootAttribute("RespuestaConsultaPagos") With {
                                .Namespace = "https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"}).Serialize(w, r)
                        End Using
                        Dim b As Byte() = Text.Encoding.UTF8.GetBytes("<soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/""><soap:Body>" & texto.ToString() & "</soap:Body></soap:Envelope>")
                        ctx.Response.ContentType = "text/xml; charset=utf-8"
                        ctx.Response.OutputStream.Write(b, 0, b.Length)
                        ctx.Response.Close()
                    Loop
                Catch ex As Exception When TypeOf ex Is Net.HttpListenerException OrElse TypeOf ex Is ObjectDisposedException
                End Try
            End Sub)
        hilo.IsBackground = True
        hilo.Start()
        Try
            Dim factura As New DataIDFacturas With {.IDEmisorFactura = "B12345678", .NumSerieFacturaEmisor = "P-R1", .FechaExpedicionFacturaEmisor = New Date(2026, 2, 10)}
            Servicios().ConsultaPagosRecibidos({factura}, Nothing)
        Finally
            pagos.Close()
        End Try
        CollectionAssert.AreEqual({"", "7"}, claves)
    End Sub

End Class
