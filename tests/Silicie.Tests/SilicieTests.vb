' 066 BodegaSilicie: the SILICIE excise ledger's messages, sent as 010's service classes send them
' (the message prepared by the business part, its file and sending header, the call through 010's
' service switch to the agency's stand-in at the address of the code list LC, the reply handed to
' the business part) with a certificate made at run time; the entries loaded from the warehouse's
' stock movements, aggregated and cancelled; the states the ledger shows.
<TestFixture()> Public Class SilicieTests

    Private Const Synolor As String = "ES00001V1000A"
    Private Shared ReadOnly AsientoModelo As New Guid("e0660000-0000-0000-0000-000000000001")
    Private mAgencia As ServidorSilicie
    Private mCertificado As System.Security.Cryptography.X509Certificates.X509Certificate2
    Private mCarpeta As String

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
        mAgencia = New ServidorSilicie()
        mAgencia.Start()
        mCertificado = CertificadoPrueba.Crear("A00000000", "Bodega de pruebas SILICIE")
        ' The code list LC points the services at the stand-in, and SIL_LOG the message files at a
        ' folder of the run.
        Dim lineas As New BdgSilicieListaCodigosLinea
        Dim dt As DataTable = lineas.Filter(New StringFilterItem("IDLista", "LC"))
        For Each dr As DataRow In dt.Rows
            dr("DescCodigo") = mAgencia.UrlOperacion(CStr(dr("DescCodigo")).Substring(CStr(dr("DescCodigo")).LastIndexOf("/"c) + 1))
        Next
        lineas.Update(dt)
        mCarpeta = IO.Path.Combine(IO.Path.GetTempPath(), "silicie-" & Guid.NewGuid.ToString("N"))
        Parametro("SIL_LOG", mCarpeta)
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        If mAgencia IsNot Nothing Then mAgencia.Dispose()
        ShellSession.Close()
        If mCarpeta IsNot Nothing AndAlso IO.Directory.Exists(mCarpeta) Then IO.Directory.Delete(mCarpeta, True)
    End Sub

    Friend Shared Sub Parametro(ByVal id As String, ByVal valor As String)
        Dim p As New BdgSilicieParametro
        Dim dt As DataTable = p.SelOnPrimaryKey(id)
        dt.Rows(0)("Valor") = valor
        p.Update(dt)
    End Sub

    ''' <summary>A new pending entry like the seeded one, under the establishment's next reference.</summary>
    Friend Shared Function NuevoAsiento(ByVal tipoMovimiento As String, ByVal cantidad As Double) As Guid
        Dim bo As New BdgSilicieAsiento
        Dim modelo As DataTable = bo.SelOnPrimaryKey(AsientoModelo)
        Dim dt As DataTable = modelo.Clone
        Dim dr As DataRow = dt.NewRow
        dr.ItemArray = modelo.Rows(0).ItemArray
        Dim id As Guid = Guid.NewGuid
        dr("IDAsiento") = id
        Dim siguiente As Integer = ExpertisApp.ExecuteTask(Of String, Integer)(AddressOf BdgSilicieAsiento.GetMaxNumReferenciaInterno, Synolor) + 1
        dr("NumRefInterno") = ExpertisApp.ExecuteTask(Of Integer, String)(AddressOf BdgSilicieAsiento.FormatoNumReferenciaInterno, siguiente)
        dr("TipoMovimiento") = tipoMovimiento
        dr("Cantidad") = cantidad
        dt.Rows.Add(dr)
        bo.Update(dt)
        Return id
    End Function

    Friend Shared Function Asiento(ByVal id As Guid) As DataRow
        Return New BdgSilicieAsiento().SelOnPrimaryKey(id).Rows(0)
    End Function

    ''' <summary>The state the ledger shows for the entry (its EstadoEnvio).</summary>
    Friend Shared Function Estado(ByVal id As Guid) As Integer
        Return CInt(New DataEngine().Filter("vBdgCISilicieAsiento", New GuidFilterItem("IDAsiento", id)).Rows(0)("EstadoEnvio"))
    End Function

    ''' <summary>As 010's ImpuestosAlmacenes.SuministroAsientoContable sends the entries, with the run's certificate.</summary>
    Private Function EnviarAlmacenes(ByVal ids() As Guid) As LogProcess
        Dim log As New LogProcess
        Dim datos As New DataAsientoEnvio(ids, SilicieTipoOperacion.Alta, False)
        Dim preparado As DataSuministroImpuestosAlmacenesResultSrv = ExpertisApp.ExecuteTask(Of DataAsientoEnvio, DataSuministroImpuestosAlmacenesResultSrv)(AddressOf BdgSilicieControlEnvio.PrepararSuministroImpuestosAlmacenes, datos)
        StringAssert.StartsWith(mAgencia.Url, preparado.UrlServicio, "La dirección del servicio sale de la lista LC")
        For Each envio As DataSuministroImpuestosAlmacenesResult In preparado.AsientosEnvio
            Dim conmutador As New Controlador.ImpuestosAlmacenes
            Dim fichero As String = GeneralSilicie.GrabarFichero(New GeneralSilicie.DataGrabarFichero(envio.Asientos, SilicieServicios.ImpuestosAlmacenes, SilicieTipoOperacion.Suministro, False, String.Empty))
            Assert.IsTrue(IO.File.Exists(fichero), "El mensaje se graba antes de enviarse")
            Dim idCabecera As Guid = CType(GeneralSilicie.GuardarCabeceraEnvio(SilicieTipoOperacion.Suministro, fichero), Guid)
            Dim respuesta As Object = conmutador.ImpuestosAlmacenesSuministro(preparado.UrlServicio, mCertificado, conmutador.ConvertirImpuestosAlmacenesSuministro(envio.Asientos))
            fichero = GeneralSilicie.GrabarFichero(New GeneralSilicie.DataGrabarFichero(respuesta, SilicieServicios.ImpuestosAlmacenes, SilicieTipoOperacion.Suministro, True, fichero))
            Dim resultado As Object = conmutador.ConvertirRespuesta(respuesta, GetType(Almacenes.IESM1V1SalType))
            Dim tratar As New DataTratarRespuesta(idCabecera, fichero, resultado.Item, envio.IdAsientos)
            log = GeneralSilicie.JoinLog(log, ExpertisApp.ExecuteTask(Of DataTratarRespuesta, LogProcess)(AddressOf BdgSilicieSuministroImpuestosAlmacenes.TratarRespuestaSuministroImpuestosAlmacenes, tratar))
        Next
        Return log
    End Function

    ''' <summary>As 010's AnulacionModificacionAsiento sends a cancellation, with the run's certificate.</summary>
    Private Function Anular(ByVal ids() As Guid) As LogProcess
        Dim log As New LogProcess
        Dim datos As New DataAsientoEnvioAnulacion(ids, SilicieTipoOperacion.Anulado, False, "M1", "Prueba de anulación", False)
        Dim preparado As DataAnulacionAsientoResultSrv = ExpertisApp.ExecuteTask(Of DataAsientoEnvioAnulacion, DataAnulacionAsientoResultSrv)(AddressOf BdgSilicieControlEnvio.PrepararAnulacionAsiento, datos)
        For Each envio As DataAnulacionAsientoResult In preparado.AsientosEnvio
            Dim conmutador As New Controlador.AnulacionAsiento
            Dim fichero As String = GeneralSilicie.GrabarFichero(New GeneralSilicie.DataGrabarFichero(envio.Asientos, SilicieServicios.AnulacionAsiento, SilicieTipoOperacion.Anulado, False, String.Empty))
            Dim idCabecera As Guid = GeneralSilicie.GuardarCabeceraEnvio(SilicieTipoOperacion.Anulado, fichero)
            Dim respuesta As Object = conmutador.AnulacionAsiento(preparado.UrlServicio, mCertificado, conmutador.ConvertirAnulacionAsiento(envio.Asientos))
            fichero = GeneralSilicie.GrabarFichero(New GeneralSilicie.DataGrabarFichero(respuesta, SilicieServicios.AnulacionAsiento, SilicieTipoOperacion.Anulado, True, fichero))
            Dim resultado As Object = conmutador.ConvertirRespuesta(respuesta, GetType(Anulacion.IESX4V1SalType))
            Dim tratar As New DataTratarRespuestaAnulacionModificacion(idCabecera, fichero, resultado.Item, envio.IdAsientos, False)
            log = GeneralSilicie.JoinLog(log, ExpertisApp.ExecuteTask(Of DataTratarRespuestaAnulacionModificacion, LogProcess)(AddressOf BdgSilicieAnulacionAsiento.TratarRespuestaAnulacionModificacionAsiento, tratar))
        Next
        Return log
    End Function

    ''' <summary>Two pending entries sent: the agency numbers them, the entries keep its number and the ledger shows them presented.</summary>
    <Test()> Public Sub EnviarAsientosDeAlmacenLosRegistraYQuedanPresentados()
        Dim a As Guid = NuevoAsiento("A01", 400)
        Dim b As Guid = NuevoAsiento("A02", 150)
        Assert.AreEqual(0, Estado(a), "Pendiente antes de enviarse")

        Dim log As LogProcess = EnviarAlmacenes({a, b})

        Assert.AreEqual(0, log.Errors.Length, String.Join(" | ", log.Errors.Select(Function(e) e.MessageError)))
        For Each id As Guid In {a, b}
            Dim dr As DataRow = Asiento(id)
            Dim registrado As AsientoRegistrado = mAgencia.Asientos.Single(Function(x) x.NumReferenciaInterno = CStr(dr("NumRefInterno")))
            Assert.AreEqual(registrado.NumeroAsiento, dr("NumAsiento"))
            Assert.AreEqual(Synolor, registrado.Synolor)
            Assert.AreEqual(SilicieEstadoEnvioMvto.Presentado_Correctamente, CType(Estado(id), SilicieEstadoEnvioMvto))
        Next
    End Sub

    ''' <summary>A reference the establishment already presented is refused: nothing is registered and the entry shows its errors.</summary>
    <Test()> Public Sub UnaReferenciaYaPresentadaSeRechazaYQuedaConErrores()
        Dim a As Guid = NuevoAsiento("A01", 80)
        EnviarAlmacenes({a})
        Dim registrados As Integer = mAgencia.Asientos.Count
        ' A second entry under the same reference
        Dim b As Guid = NuevoAsiento("A01", 80)
        Dim bo As New BdgSilicieAsiento
        Dim dt As DataTable = bo.SelOnPrimaryKey(b)
        dt.Rows(0)("NumRefInterno") = Asiento(a)("NumRefInterno")
        bo.Update(dt)

        EnviarAlmacenes({b})

        Assert.AreEqual(registrados, mAgencia.Asientos.Count)
        Assert.AreEqual(SilicieEstadoEnvioMvto.Presentado_Con_Errores, CType(Estado(b), SilicieEstadoEnvioMvto))
        Dim errores As DataTable = New BdgSilicieControlEnvioLinea().Filter(New GuidFilterItem("IDAsiento", b))
        Assert.AreEqual("1102", errores.Rows(0)("CodigoError"))
    End Sub

    ''' <summary>The query of the warehouses' ledger returns the establishment's presented entries with their numbers.</summary>
    <Test()> Public Sub LaConsultaDevuelveLosAsientosPresentados()
        Dim a As Guid = NuevoAsiento("A01", 60)
        EnviarAlmacenes({a})
        Dim filtro As New DataConsultaAsientos With {.Nifees = "A00000000", .Caees = Synolor}
        Dim preparado As DataConsultaImpuestosAlmacenesResultSrv = ExpertisApp.ExecuteTask(Of DataConsultaAsientos, DataConsultaImpuestosAlmacenesResultSrv)(AddressOf BdgSilicieControlEnvio.PrepararConsultaImpuestosAlmacenes, filtro)
        Dim conmutador As New Controlador.ImpuestosAlmacenes
        Dim idCabecera As Guid = CType(GeneralSilicie.GuardarCabeceraEnvio(SilicieTipoOperacion.Consulta, "consulta.xml"), Guid)
        Dim respuesta As Object = conmutador.ImpuestosAlmacenesConsulta(preparado.UrlServicio, mCertificado, conmutador.ConvertirImpuestosAlmacenesConsulta(preparado.DatosConsulta))
        Dim resultado As Object = conmutador.ConvertirRespuesta(respuesta, GetType(AlmacenesConsulta.IESM2V1SalType))
        Dim r As DataConsultaResult = ExpertisApp.ExecuteTask(Of DataTratarRespuesta, DataConsultaResult)(AddressOf BdgSilicieConsultaImpuestosAlmacenes.TratarRespuestaConsultaImpuestosAlmacenes, New DataTratarRespuesta(idCabecera, "consulta-Respuesta.xml", resultado.Item))

        Dim numeros As List(Of String) = (From dr As DataRow In r.DatosResultado.Rows Select CStr(dr("NumeroAsiento"))).ToList
        CollectionAssert.Contains(numeros, CStr(Asiento(a)("NumAsiento")))
    End Sub

    ''' <summary>The stock query gives the establishment's presented quantity of the product.</summary>
    <Test()> Public Sub LaConsultaDeExistenciasSumaLoPresentadoDelProducto()
        Dim antes As Decimal = mAgencia.Asientos.Where(Function(x) x.Synolor = Synolor AndAlso Not x.Anulado AndAlso Not x.EsAnulacion).Sum(Function(x) CDec(x.Asiento.DatosProducto.Cantidad))
        EnviarAlmacenes({NuevoAsiento("A01", 35)})
        Dim filtro As New DataConsultaExistencias With {.Nifees = "A00000000", .Caees = Synolor}
        Dim preparado As DataConsultaExistenciasResultSrv = ExpertisApp.ExecuteTask(Of DataConsultaExistencias, DataConsultaExistenciasResultSrv)(AddressOf BdgSilicieControlEnvio.PrepararConsultaExistencias, filtro)
        Dim servicio As New Existencias.IESX3V1Service With {.Url = preparado.UrlServicio}
        servicio.ClientCertificates.Add(mCertificado)
        Dim respuesta As Existencias.IESX3V1SalType = servicio.IESX3V1(preparado.DatosConsulta)
        Dim idCabecera As Guid = CType(GeneralSilicie.GuardarCabeceraEnvio(SilicieTipoOperacion.Consulta, "existencias.xml"), Guid)
        Dim r As DataConsultaResult = ExpertisApp.ExecuteTask(Of DataTratarRespuesta, DataConsultaResult)(AddressOf BdgSilicieConsultaExistencias.TratarRespuestaConsultaExistencias, New DataTratarRespuesta(idCabecera, "existencias-Respuesta.xml", respuesta.Item))

        Dim fila As DataRow = r.DatosResultado.Rows.Cast(Of DataRow).Single(Function(dr) CStr(dr("RefProducto")) = "S066-VINO")
        Assert.AreEqual(antes + 35D, CDec(fila("Cantidad")))
    End Sub

    ''' <summary>Cancelling a presented entry stores the cancellation as an entry of its own; the ledger shows both; a second cancellation is refused.</summary>
    <Test()> Public Sub AnularUnAsientoPresentadoGuardaLaAnulacionYUnaSegundaSeRechaza()
        Dim a As Guid = NuevoAsiento("A02", 20)
        EnviarAlmacenes({a})
        Dim numero As String = CStr(Asiento(a)("NumAsiento"))

        Dim log As LogProcess = Anular({a})

        Assert.AreEqual(0, log.Errors.Length, String.Join(" | ", log.Errors.Select(Function(e) e.MessageError)))
        Assert.IsTrue(mAgencia.Asientos.Single(Function(x) x.NumeroAsiento = numero).Anulado)
        Dim hijos As DataTable = New BdgSilicieAsiento().Filter(New GuidFilterItem("IDAsientoPrevio", a))
        Assert.AreEqual(1, hijos.Rows.Count)
        Assert.AreEqual(numero, hijos.Rows(0)("NumAsientoPrevio"))
        Assert.AreEqual(SilicieEstadoEnvioMvto.EnviadoAnulado, CType(Estado(a), SilicieEstadoEnvioMvto))
        Assert.AreEqual(SilicieEstadoEnvioMvto.EnviadoAnulacion, CType(Estado(CType(hijos.Rows(0)("IDAsiento"), Guid)), SilicieEstadoEnvioMvto))

        Anular({a})
        Assert.AreEqual(SilicieEstadoEnvioMvto.Presentacion_Anulada_Con_Errores, CType(Estado(a), SilicieEstadoEnvioMvto))
    End Sub

    ''' <summary>Cancelling two presented aggregated entries in one message frees the entries of both.</summary>
    <Test()> Public Sub AnularDosAgregadosPresentadosLiberaLosAsientosDeAmbos()
        Dim miembros As New List(Of Guid)
        Dim agregados As New List(Of Guid)
        For Each cantidad As Double In {10, 20}
            Dim a As Guid = NuevoAsiento("A01", cantidad)
            Dim b As Guid = NuevoAsiento("A01", cantidad)
            Dim vista As DataTable = New DataEngine().Filter("vBdgCISilicieAsiento", New InListFilterItem("IDAsiento", New Object() {a, b}, FilterType.Guid))
            Dim agregado As DataTable = vista.Clone
            agregado.Rows.Add(vista.Rows(0).ItemArray)
            ExpertisApp.ExecuteTask(Of BdgSilicieAsiento.DataGeneraRegistrosAgregados, String)(AddressOf BdgSilicieAsiento.GeneraRegistrosAgregados, New BdgSilicieAsiento.DataGeneraRegistrosAgregados(agregado, vista))
            agregados.Add(CType(Asiento(a)("IDAsientoAgregado"), Guid))
            miembros.AddRange({a, b})
        Next
        EnviarAlmacenes(agregados.ToArray)

        Dim log As LogProcess = Anular(agregados.ToArray)

        Assert.AreEqual(0, log.Errors.Length, String.Join(" | ", log.Errors.Select(Function(e) e.MessageError)))
        For Each id As Guid In miembros
            Assert.IsTrue(Asiento(id).IsNull("IDAsientoAgregado"), "freed by the cancellation of its aggregate")
        Next
    End Sub

    ''' <summary>The period's stock movements of the establishment load as pending entries, once; the opening loads the earlier stock.</summary>
    <Test()> Public Sub CargarMovimientosDelPeriodoCreaUnAsientoPorMovimientoUnaVez()
        Dim tipos As New List(Of Cyrinex.Expertis.Business.BodegaModelos.DataCargarDatos) From {
            New Cyrinex.Expertis.Business.BodegaModelos.DataCargarDatos("A01", False), New Cyrinex.Expertis.Business.BodegaModelos.DataCargarDatos("A02", False)}
        Dim datos As New BdgSilicieAsiento.dataGetMovimientosModeloSilicie("S066ALM", False, #5/1/2026#, #5/31/2026#, tipos, "A00000000", Synolor)
        ExpertisApp.ExecuteTask(Of BdgSilicieAsiento.dataGetMovimientosModeloSilicie)(AddressOf BdgSilicieAsiento.CargarMovimientosSilicie, datos)
        ExpertisApp.ExecuteTask(Of BdgSilicieAsiento.dataGetMovimientosModeloSilicie)(AddressOf BdgSilicieAsiento.CargarMovimientosSilicie, datos)

        Dim f As New Filter
        f.Add(New StringFilterItem("SYNOLOREs", Synolor))
        f.Add(New NumberFilterItem("TipoDocumento", enumBdgTipoDocumento.bdgtpdoMovimiento))
        Dim cargados As DataTable = New BdgSilicieAsiento().Filter(f, "IDDocumentoInt")
        Assert.AreEqual(2, cargados.Rows.Count)
        Assert.AreEqual("A01", cargados.Rows(0)("TipoMovimiento"))
        Assert.AreEqual(1000, CDbl(cargados.Rows(0)("Cantidad")))
        Assert.AreEqual("A02", cargados.Rows(1)("TipoMovimiento"))
        Assert.AreEqual(300, CDbl(cargados.Rows(1)("Cantidad")))
        Assert.AreEqual(CInt(cargados.Rows(0)("NumRefInterno")) + 1, CInt(cargados.Rows(1)("NumRefInterno")))

        ' Each load is kept in the history of its establishment (the entries screen's "Histórico de
        ' Carga de Asientos" lists the loads by the establishment's IDCAE).
        Dim historico As New Filter
        historico.Add(New StringFilterItem("IDCAE", Synolor))
        historico.Add(New DateFilterItem("FechaHasta", FilterOperator.Equal, #5/31/2026#))
        Assert.That(New DataEngine().Filter("tbBdgSilicieHistoricoCarga", historico).Rows.Count, [Is].GreaterThanOrEqualTo(2))

        Dim fa As New Filter
        fa.Add(New StringFilterItem("SYNOLOREs", Synolor))
        fa.Add(New BooleanFilterItem("Apertura", True))
        Dim bo As New BdgSilicieAsiento
        bo.Delete(bo.Filter(fa))
        Assert.IsFalse(ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf BdgSilicieAsiento.ExisteMovimientoApertura, Synolor))
        Dim apertura As New BdgSilicieAsiento.dataGetMovimientosModeloSilicie("S066ALM", True, #5/1/2026#, #5/1/2026#,
            New List(Of Cyrinex.Expertis.Business.BodegaModelos.DataCargarDatos) From {New Cyrinex.Expertis.Business.BodegaModelos.DataCargarDatos("A00", False)}, "A00000000", Synolor)
        ExpertisApp.ExecuteTask(Of BdgSilicieAsiento.dataGetMovimientosModeloSilicie)(AddressOf BdgSilicieAsiento.CargarMovimientosSilicie, apertura)
        Assert.IsTrue(ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf BdgSilicieAsiento.ExisteMovimientoApertura, Synolor))
        Assert.AreEqual(500, CDbl(New BdgSilicieAsiento().Filter(fa).Rows(0)("Cantidad")))
    End Sub

    ''' <summary>Ticked entries of one product and day aggregate into one entry with their quantities summed; deleting it frees them.</summary>
    <Test()> Public Sub AgregarAsientosSumaSusCantidadesYEliminarElAgregadoLosLibera()
        Dim a As Guid = NuevoAsiento("A01", 10)
        Dim b As Guid = NuevoAsiento("A01", 15)
        Dim vista As DataTable = New DataEngine().Filter("vBdgCISilicieAsiento", New InListFilterItem("IDAsiento", New Object() {a, b}, FilterType.Guid))
        Dim agregado As DataTable = vista.Clone
        agregado.Columns.Add("FechaMovimientoAgregado", GetType(Date))
        Dim linea As DataRow = agregado.NewRow
        linea.ItemArray = vista.Rows(0).ItemArray
        linea("FechaMovimientoAgregado") = vista.Rows(0)("FechaMovimiento")
        agregado.Rows.Add(linea)

        Dim mensaje As String = ExpertisApp.ExecuteTask(Of BdgSilicieAsiento.DataGeneraRegistrosAgregados, String)(AddressOf BdgSilicieAsiento.GeneraRegistrosAgregados, New BdgSilicieAsiento.DataGeneraRegistrosAgregados(agregado, vista))

        StringAssert.Contains("1", mensaje)
        Dim idAgregado As Guid = CType(Asiento(a)("IDAsientoAgregado"), Guid)
        Assert.AreEqual(idAgregado, Asiento(b)("IDAsientoAgregado"))
        Assert.AreEqual(25, CDbl(Asiento(idAgregado)("Cantidad")))
        Assert.IsTrue(CBool(Asiento(idAgregado)("EsAgregado")))
        Assert.AreEqual(2, ExpertisApp.ExecuteTask(Of BdgSilicieAsiento.dataRegistrosQueAgrega, DataTable)(AddressOf BdgSilicieAsiento.RegistrosQueAgrega, New BdgSilicieAsiento.dataRegistrosQueAgrega(idAgregado, "vBdgCISilicieAsiento")).Rows.Count)

        ExpertisApp.ExecuteTask(Of Guid, String)(AddressOf BdgSilicieAsiento.EliminarAgregado, idAgregado)
        Assert.IsTrue(Asiento(a).IsNull("IDAsientoAgregado"))
        Assert.AreEqual(0, New BdgSilicieAsiento().SelOnPrimaryKey(idAgregado).Rows.Count)
    End Sub

    ''' <summary>A service with no address in the code list, or a send over the limit of SIL_NUMREG, is refused before anything is sent.</summary>
    <Test()> Public Sub SinDireccionOConDemasiadosAsientosNoSeEnvia()
        Dim lineas As New BdgSilicieListaCodigosLinea
        Dim dt As DataTable = lineas.SelOnPrimaryKey("LC", "ImpuestosTabacoConsulta")
        Dim url As String = CStr(dt.Rows(0)("DescCodigo"))
        dt.Rows(0)("DescCodigo") = DBNull.Value
        lineas.Update(dt)
        Try
            Dim ex As Exception = Assert.Catch(Sub() ExpertisApp.ExecuteTask(Of SilicieServicios, String)(AddressOf BdgSilicieGeneral.GetUrlService, SilicieServicios.ImpuestosTabacoConsulta))
            StringAssert.Contains("no está configurada", ex.Message)
        Finally
            dt = lineas.SelOnPrimaryKey("LC", "ImpuestosTabacoConsulta")
            dt.Rows(0)("DescCodigo") = url
            lineas.Update(dt)
        End Try

        Parametro("SIL_NUMREG", "1")
        Try
            Dim ex As Exception = Assert.Catch(Sub() ExpertisApp.ExecuteTask(Of DataAsientoEnvio, DataSuministroImpuestosAlmacenesResultSrv)(AddressOf BdgSilicieControlEnvio.PrepararSuministroImpuestosAlmacenes, New DataAsientoEnvio({NuevoAsiento("A01", 1), NuevoAsiento("A01", 2)}, SilicieTipoOperacion.Alta, False)))
            StringAssert.Contains("paginarlos", ex.Message)
        Finally
            Parametro("SIL_NUMREG", "100")
        End Try
    End Sub

    ''' <summary>Sends the entries through one family's preparation, its 010 switch (Object, late bound as 010 calls it) and its reply's treatment.</summary>
    Private Function EnviarFamilia(ByVal ids() As Guid, ByVal preparar As Func(Of DataAsientoEnvio, Object), ByVal conmutador As Object, ByVal llamar As Func(Of Object, String, Object, Object), ByVal tipoSalida As Type, ByVal tratar As Func(Of DataTratarRespuesta, LogProcess)) As LogProcess
        Dim log As New LogProcess
        Dim preparado As Object = preparar(New DataAsientoEnvio(ids, SilicieTipoOperacion.Alta, False))
        For Each envio As Object In preparado.AsientosEnvio
            Dim idCabecera As Guid = CType(GeneralSilicie.GuardarCabeceraEnvio(SilicieTipoOperacion.Suministro, "envio.xml"), Guid)
            Dim respuesta As Object = llamar(conmutador, CStr(preparado.UrlServicio), envio.Asientos)
            Dim resultado As Object = conmutador.ConvertirRespuesta(respuesta, tipoSalida)
            log = GeneralSilicie.JoinLog(log, tratar(New DataTratarRespuesta(idCabecera, "envio-Respuesta.xml", resultado.Item, envio.IdAsientos)))
        Next
        Return log
    End Function

    Private Sub ComprobarPresentado(ByVal id As Guid, ByVal familia As Char)
        Dim dr As DataRow = Asiento(id)
        Dim registrado As AsientoRegistrado = mAgencia.Asientos.Single(Function(x) x.NumReferenciaInterno = CStr(dr("NumRefInterno")))
        Assert.AreEqual(familia, registrado.Familia)
        Assert.AreEqual(registrado.NumeroAsiento, dr("NumAsiento"))
        Assert.AreEqual(SilicieEstadoEnvioMvto.Presentado_Correctamente, CType(Estado(id), SilicieEstadoEnvioMvto))
    End Sub

    ''' <summary>An alcohol products' entry (IESA1V1) is numbered by the agency and kept presented.</summary>
    <Test()> Public Sub EnviarUnAsientoDeAlcoholLoRegistra()
        Dim a As Guid = NuevoAsiento("A01", 75)
        Dim log As LogProcess = EnviarFamilia({a},
            Function(d) ExpertisApp.ExecuteTask(Of DataAsientoEnvio, DataSuministroImpuestosAlcoholResultSrv)(AddressOf BdgSilicieControlEnvio.PrepararSuministroImpuestosAlcohol, d),
            New Controlador.ImpuestosAlcohol, Function(c, url, asientos) c.ImpuestosAlcoholSuministro(url, mCertificado, c.ConvertirImpuestosAlcoholSuministro(asientos)),
            GetType(Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlcoholSuministro.IESA1V1SalType),
            Function(t) ExpertisApp.ExecuteTask(Of DataTratarRespuesta, LogProcess)(AddressOf BdgSilicieSuministroImpuestosAlcohol.TratarRespuestaSuministroImpuestosAlcohol, t))
        Assert.AreEqual(0, log.Errors.Length, String.Join(" | ", log.Errors.Select(Function(e) e.MessageError)))
        ComprobarPresentado(a, "A"c)
    End Sub

    ''' <summary>A hydrocarbons' entry (IESH1V1) is numbered by the agency and kept presented.</summary>
    <Test()> Public Sub EnviarUnAsientoDeHidrocarburosLoRegistra()
        Dim a As Guid = NuevoAsiento("A01", 90)
        Dim log As LogProcess = EnviarFamilia({a},
            Function(d) ExpertisApp.ExecuteTask(Of DataAsientoEnvio, DataSuministroImpuestosHidrocarburosResultSrv)(AddressOf BdgSilicieControlEnvio.PrepararSuministroImpuestosHidrocarburos, d),
            New Controlador.ImpuestosHidrocarburos, Function(c, url, asientos) c.ImpuestosHidrocarburosSuministro(url, mCertificado, c.ConvertirImpuestosHidrocarburosSuministro(asientos)),
            GetType(Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosHidrocarburosSuministro.IESH1V1SalType),
            Function(t) ExpertisApp.ExecuteTask(Of DataTratarRespuesta, LogProcess)(AddressOf BdgSilicieSuministroImpuestosHidrocarburos.TratarRespuestaSuministroImpuestosHidrocarburos, t))
        Assert.AreEqual(0, log.Errors.Length, String.Join(" | ", log.Errors.Select(Function(e) e.MessageError)))
        ComprobarPresentado(a, "H"c)
    End Sub

    ''' <summary>A tobacco entry (IEST1V1) is numbered by the agency and kept presented.</summary>
    <Test()> Public Sub EnviarUnAsientoDeTabacoLoRegistra()
        Dim a As Guid = NuevoAsiento("A01", 12)
        Dim log As LogProcess = EnviarFamilia({a},
            Function(d) ExpertisApp.ExecuteTask(Of DataAsientoEnvio, DataSuministroImpuestosTabacoResultSrv)(AddressOf BdgSilicieControlEnvio.PrepararSuministroImpuestosTabaco, d),
            New Controlador.ImpuestosTabaco, Function(c, url, asientos) c.ImpuestosTabacoSuministro(url, mCertificado, c.ConvertirImpuestosTabacoSuministro(asientos)),
            GetType(Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosTabacoSuministro.IEST1V1SalType),
            Function(t) ExpertisApp.ExecuteTask(Of DataTratarRespuesta, LogProcess)(AddressOf BdgSilicieSuministroImpuestosTabaco.TratarRespuestaSuministroImpuestosTabaco, t))
        Assert.AreEqual(0, log.Errors.Length, String.Join(" | ", log.Errors.Select(Function(e) e.MessageError)))
        ComprobarPresentado(a, "T"c)
    End Sub

    ''' <summary>A family's query, as 010 sends it: the message prepared, its switch called (late bound), the reply treated; the numbers of the rows it gives.</summary>
    Private Function ConsultarFamilia(ByVal preparar As Func(Of DataConsultaAsientos, Object), ByVal conmutador As Object, ByVal llamar As Func(Of Object, String, Object, Object), ByVal tipoSalida As Type, ByVal tratar As Func(Of DataTratarRespuesta, DataConsultaResult)) As List(Of String)
        Dim preparado As Object = preparar(New DataConsultaAsientos With {.Nifees = "A00000000", .Caees = Synolor})
        Dim idCabecera As Guid = CType(GeneralSilicie.GuardarCabeceraEnvio(SilicieTipoOperacion.Consulta, "consulta.xml"), Guid)
        Dim respuesta As Object = llamar(conmutador, CStr(preparado.UrlServicio), preparado.DatosConsulta)
        Dim resultado As Object = conmutador.ConvertirRespuesta(respuesta, tipoSalida)
        Dim r As DataConsultaResult = tratar(New DataTratarRespuesta(idCabecera, "consulta-Respuesta.xml", resultado.Item))
        Return (From dr As DataRow In r.DatosResultado.Rows Select CStr(dr("NumeroAsiento"))).ToList
    End Function

    ''' <summary>The alcohol, hydrocarbons and tobacco queries (IESA2V1, IESH2V1, IEST2V1) each return the entries presented in their ledger.</summary>
    <Test()> Public Sub LasConsultasDeAlcoholHidrocarburosYTabacoDevuelvenSusAsientos()
        EnviarUnAsientoDeAlcoholLoRegistra()
        EnviarUnAsientoDeHidrocarburosLoRegistra()
        EnviarUnAsientoDeTabacoLoRegistra()
        Dim registrados As IList(Of AsientoRegistrado) = mAgencia.Asientos

        Dim alcohol As List(Of String) = ConsultarFamilia(
            Function(d) ExpertisApp.ExecuteTask(Of DataConsultaAsientos, DataConsultaImpuestosAlcoholResultSrv)(AddressOf BdgSilicieControlEnvio.PrepararConsultaImpuestosAlcohol, d),
            New Controlador.ImpuestosAlcohol, Function(c, url, datos) c.ImpuestosAlcoholConsulta(url, mCertificado, c.ConvertirImpuestosAlcoholConsulta(datos)),
            GetType(Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlcoholConsulta.IESA2V1SalType),
            Function(t) ExpertisApp.ExecuteTask(Of DataTratarRespuesta, DataConsultaResult)(AddressOf BdgSilicieConsultaImpuestosAlcohol.TratarRespuestaConsultaImpuestosAlcohol, t))
        CollectionAssert.AreEquivalent(registrados.Where(Function(x) x.Familia = "A"c).Select(Function(x) x.NumeroAsiento), alcohol)

        Dim hidrocarburos As List(Of String) = ConsultarFamilia(
            Function(d) ExpertisApp.ExecuteTask(Of DataConsultaAsientos, DataConsultaImpuestosHidrocarburosResultSrv)(AddressOf BdgSilicieControlEnvio.PrepararConsultaImpuestosHidrocarburos, d),
            New Controlador.ImpuestosHidrocarburos, Function(c, url, datos) c.ImpuestosHidrocarburosConsulta(url, mCertificado, c.ConvertirImpuestosHidrocarburosConsulta(datos)),
            GetType(Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosHidrocarburosConsulta.IESH2V1SalType),
            Function(t) ExpertisApp.ExecuteTask(Of DataTratarRespuesta, DataConsultaResult)(AddressOf BdgSilicieConsultaImpuestosHidrocarburos.TratarRespuestaConsultaImpuestosHidrocarburos, t))
        CollectionAssert.AreEquivalent(registrados.Where(Function(x) x.Familia = "H"c).Select(Function(x) x.NumeroAsiento), hidrocarburos)

        Dim tabaco As List(Of String) = ConsultarFamilia(
            Function(d) ExpertisApp.ExecuteTask(Of DataConsultaAsientos, DataConsultaImpuestosTabacoResultSrv)(AddressOf BdgSilicieControlEnvio.PrepararConsultaImpuestosTabaco, d),
            New Controlador.ImpuestosTabaco, Function(c, url, datos) c.ImpuestosTabacoConsulta(url, mCertificado, c.ConvertirImpuestosTabacoConsulta(datos)),
            GetType(Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosTabacoConsulta.IEST2V1SalType),
            Function(t) ExpertisApp.ExecuteTask(Of DataTratarRespuesta, DataConsultaResult)(AddressOf BdgSilicieConsultaImpuestosTabaco.TratarRespuestaConsultaImpuestosTabaco, t))
        CollectionAssert.AreEquivalent(registrados.Where(Function(x) x.Familia = "T"c).Select(Function(x) x.NumeroAsiento), tabaco)
    End Sub

End Class
