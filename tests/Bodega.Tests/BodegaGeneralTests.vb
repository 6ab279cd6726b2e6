' 064 Bodega, BdgGeneral and BdgDiagramaDeposito (what the cellar operation control asks while an
' operation is written): a deposit's data for a line, a wine's occupancy, the destination's wine
' state, the operation's hour, the costs an operation type imputes to a destination line, the lots
' of a work order that give an operation's lines, and a grape intake dropped on a deposit.
<TestFixture()> Public Class BodegaGeneralTests

    Private ReadOnly VinoT25 As New Guid("c0050000-0000-0000-0000-000000000001")

    <OneTimeSetUp()> Public Sub Abrir()
        TestSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        TestSession.Close()
    End Sub

    <Test()> Public Sub UnDepositoConVinoDaSuVinoYLoQueTiene()
        Dim d As New BdgGeneral.DataOperacionDeposito
        d.IDDeposito = "D005A"
        d = ExpertisApp.ExecuteTask(Of BdgGeneral.DataOperacionDeposito, BdgGeneral.DataOperacionDeposito)(AddressOf BdgGeneral.CambioDatosDeposito, d)
        Assert.AreEqual(VinoT25, d.IDVino)
        Assert.AreEqual("T25", d.Lote)
        Assert.AreEqual(5000, d.Capacidad)
        Assert.AreEqual(3000, d.Cantidad)
        Assert.AreEqual(3000, d.QDeposito)
        Assert.AreEqual(3000, d.Litros)
        Assert.AreEqual(1, d.dtOperacionVinoPlanOrigen.Rows.Count)
    End Sub

    <Test()> Public Sub UnDepositoVacioTomaElArticuloDelOrigenYSuHuecoHastaLoPendiente()
        Dim d As New BdgGeneral.DataOperacionDeposito
        d.IDDeposito = "D099A"
        d.TotalPendiente = 600
        d.Origen = New BdgGeneral.DataOperacionDeposito
        d.Origen.IDArticulo = "V005-TINTO"
        d.Origen.IDUDMedida = "L"
        d = ExpertisApp.ExecuteTask(Of BdgGeneral.DataOperacionDeposito, BdgGeneral.DataOperacionDeposito)(AddressOf BdgGeneral.CambioDatosDeposito, d)
        Assert.AreEqual(Guid.Empty, d.IDVino)
        Assert.AreEqual("V005-TINTO", d.IDArticulo)
        Assert.AreEqual(600, d.Cantidad)
        Dim ex As Exception = Assert.Catch(Sub()
                                               Dim x As New BdgGeneral.DataOperacionDeposito
                                               x.IDDeposito = "NOEXISTE"
                                               ExpertisApp.ExecuteTask(Of BdgGeneral.DataOperacionDeposito, BdgGeneral.DataOperacionDeposito)(AddressOf BdgGeneral.CambioDatosDeposito, x)
                                           End Sub)
        StringAssert.Contains("NOEXISTE", ex.Message)
    End Sub

    <Test()> Public Sub LaOcupacionEsLaDelVinoOLaDeSuArticuloYLote()
        Assert.AreEqual(3000, ExpertisApp.ExecuteTask(Of BdgGeneral.DataCalculoOcupacion, Double)(AddressOf BdgGeneral.CalculoOcupacion, New BdgGeneral.DataCalculoOcupacion("D005A", "V005-TINTO", "T25", "", "L", VinoT25)))
        Assert.AreEqual(3000, ExpertisApp.ExecuteTask(Of BdgGeneral.DataCalculoOcupacion, Double)(AddressOf BdgGeneral.CalculoOcupacion, New BdgGeneral.DataCalculoOcupacion("D005A", "V005-TINTO", "T25", "", "L", Guid.Empty)))
        Assert.AreEqual(0, ExpertisApp.ExecuteTask(Of BdgGeneral.DataCalculoOcupacion, Double)(AddressOf BdgGeneral.CalculoOcupacion, New BdgGeneral.DataCalculoOcupacion("D005A", "V005-TINTO", "OTRO", "", "L", Guid.Empty)))
    End Sub

    <Test()> Public Sub ElEstadoDelDestinoEsElDelTipoOElDelOrigen()
        Assert.AreEqual("B005LIM", ExpertisApp.ExecuteTask(Of BdgGeneral.DataGetOperacionEstadoVino, String)(AddressOf BdgGeneral.GetOperacionEstadoVino, New BdgGeneral.DataGetOperacionEstadoVino("B005TRA", Nothing)))
        Dim dt As New DataTable
        dt.Columns.Add("IDEstadoVino", GetType(String))
        dt.Rows.Add("E1")
        Assert.AreEqual("E1", ExpertisApp.ExecuteTask(Of BdgGeneral.DataGetOperacionEstadoVino, String)(AddressOf BdgGeneral.GetOperacionEstadoVino, New BdgGeneral.DataGetOperacionEstadoVino("S066OP", dt)))
        Assert.AreEqual(String.Empty, ExpertisApp.ExecuteTask(Of BdgGeneral.DataGetOperacionEstadoVino, String)(AddressOf BdgGeneral.GetOperacionEstadoVino, New BdgGeneral.DataGetOperacionEstadoVino("S066OP", Nothing)))
    End Sub

    <Test()> Public Sub UnaFechaSinHoraTomaLaHoraPresente()
        Dim conHora As Date = New Date(2026, 3, 1, 10, 30, 0)
        Assert.AreEqual(conHora, ExpertisApp.ExecuteTask(Of Date, Date)(AddressOf BdgGeneral.CambioFecha, conHora))
        Dim r As Date = ExpertisApp.ExecuteTask(Of Date, Date)(AddressOf BdgGeneral.CambioFecha, New Date(2026, 3, 1))
        Assert.AreEqual(New Date(2026, 3, 1), r.Date)
        Assert.AreEqual(Date.Now.Hour, r.Hour, 1)
    End Sub

    <Test()> Public Sub LasImputacionesDelTipoVanACadaLineaDestino()
        Dim linea As Guid = Guid.NewGuid
        Dim si As New BdgGeneral.StImputacion("B005TRA", "OP1", enumBdgOrigenOperacion.Ninguna, False, Today)
        si.LineaDestino.Add(New BdgGeneral.StDestino(linea, "V005-TINTO", "", 1000, 1000))
        si = ExpertisApp.ExecuteTask(Of BdgGeneral.StImputacion, BdgGeneral.StImputacion)(AddressOf BdgGeneral.Imputaciones, si)
        Assert.AreEqual(1, si.DtMateriales.Rows.Count)
        Assert.AreEqual("B005-SO2", si.DtMateriales.Rows(0)("IDArticulo"))
        Assert.AreEqual(10, CDbl(si.DtMateriales.Rows(0)("Cantidad")), 0.000001)
        Assert.AreEqual(linea, si.DtMateriales.Rows(0)("IDRelacionado"))
        Assert.AreEqual(1, si.DtAnalisis.Rows.Count)
        Assert.AreEqual(1, si.DtAnalisisVariable.Rows.Count)
        Assert.AreEqual(si.DtAnalisis.Rows(0)("IDVinoAnalisis"), si.DtAnalisisVariable.Rows(0)("IDVinoAnalisis"))

        Dim glob As New BdgGeneral.StImputacion("B005TRA", "OP1", enumBdgOrigenOperacion.Ninguna, False, Today)
        glob.ImputarMaterialesGlobales = True
        glob.LineaDestino.Add(New BdgGeneral.StDestino(linea, "V005-TINTO", "", 1000, 1000))
        Assert.AreEqual(0, ExpertisApp.ExecuteTask(Of BdgGeneral.StImputacion, BdgGeneral.StImputacion)(AddressOf BdgGeneral.Imputaciones, glob).DtMateriales.Rows.Count)
    End Sub

    <Test()> Public Sub LosLotesMarcadosDeUnaOrdenDanLasLineasDeSuOperacion()
        Dim dt As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf BdgGeneral.GetDTLotesMateriales, Nothing)
        dt.Rows.Add(990992, "T25", "D005A")
        ExpertisApp.ExecuteTask(Of BdgGeneral.clsActualizarLotesOF)(AddressOf BdgGeneral.ActualizarLotesOF, New BdgGeneral.clsActualizarLotesOF(990991, "T99", "D099A", dt))
        Dim d As DataDatosOfParaOperacion = ExpertisApp.ExecuteTask(Of DataDatosOfParaOperacion, DataDatosOfParaOperacion)(AddressOf BdgGeneral.DatosOfParaOperacion, New DataDatosOfParaOperacion(990991, 50))
        Assert.AreEqual(1, d.dtDestino.Rows.Count)
        Assert.AreEqual("T99", d.dtDestino.Rows(0)("Lote"))
        Assert.AreEqual("D099A", d.dtDestino.Rows(0)("IDUbicacion"))
        Assert.AreEqual(1, d.dtOrigen.Rows.Count)
        Assert.AreEqual(VinoT25, d.dtOrigen.Rows(0)("IDVino"))
        Assert.AreEqual(50, CDbl(d.dtOrigen.Rows(0)("Cantidad")))
    End Sub

    <Test()> Public Sub UnaEntradaPendienteVaEnteraAlDepositoUnaSolaVez()
        Dim p As New BdgDiagramaDeposito.stAsignarEntradaADeposito
        p.IDEntrada = "990993"
        p.IDDeposito = "D099B"
        Dim r As BdgDiagramaDeposito.stAsignarEntradaADepositoResult = ExpertisApp.ExecuteTask(Of BdgDiagramaDeposito.stAsignarEntradaADeposito, BdgDiagramaDeposito.stAsignarEntradaADepositoResult)(AddressOf BdgDiagramaDeposito.AsignarEntradaADeposito, p)
        Dim lineas As DataTable = New BdgEntradaDeposito().Filter(New NumberFilterItem("IDEntrada", FilterOperator.Equal, 990993))
        Assert.AreEqual(1, lineas.Rows.Count, r.Mensaje)
        Assert.AreEqual(500, CDbl(lineas.Rows(0)("Cantidad")))
        Assert.AreEqual("V001-ART", lineas.Rows(0)("IDArticulo"))
        Assert.AreEqual(500, CDbl(New BdgDeposito().SelOnPrimaryKey("D099B").Rows(0)("Ocupacion")))

        Dim otra As BdgDiagramaDeposito.stAsignarEntradaADepositoResult = ExpertisApp.ExecuteTask(Of BdgDiagramaDeposito.stAsignarEntradaADeposito, BdgDiagramaDeposito.stAsignarEntradaADepositoResult)(AddressOf BdgDiagramaDeposito.AsignarEntradaADeposito, p)
        Assert.IsFalse(otra.Realizado)
        StringAssert.Contains("pendiente", otra.Mensaje)
        p.IDDeposito = "NOEXISTE"
        StringAssert.Contains("NOEXISTE", ExpertisApp.ExecuteTask(Of BdgDiagramaDeposito.stAsignarEntradaADeposito, BdgDiagramaDeposito.stAsignarEntradaADepositoResult)(AddressOf BdgDiagramaDeposito.AsignarEntradaADeposito, p).Mensaje)
    End Sub

    <Test()> Public Sub UnaPropuestaDesdeUnDepositoLlevaSuVinoYLoQueImputaElTipo()
        Dim deps As New List(Of DatosDeposito) From {New DatosDeposito("D005A", VinoT25, True)}
        Dim datos As New List(Of DataPropuestaDatosDepositos) From {New DataPropuestaDatosDepositos("B005TRA", Today, deps)}
        Dim r As DataPrcPropuestaOperacionResultLog = CType(New DataEngine().RunProcess(GetType(PrcPropuestaOperacion), _
            New DataPrcPropuestaOperacion(enumBdgOrigenOperacion.Real, OrigenOperacion.Diagrama, datos, True, False)), DataPrcPropuestaOperacionResultLog)
        Assert.AreEqual(0, r.logPropuesta.Errors.Length)
        Assert.AreEqual(0, r.logPropuesta.CreatedElements.Length)
        Dim p As DataPrcPropuestaOperacionResult = r.lstPropuestas(0)
        Assert.AreEqual("B005TRA", p.OperacionCabecera.Rows(0)("IDTipoOperacion"))
        Assert.AreEqual(VinoT25, p.OperacionVinoOrigen.Rows(0)("IDVino"))
        Dim destino As DataRow = p.OperacionVinoDestino.Rows(0)
        Assert.AreEqual("D005A", destino("IDDeposito"))
        Assert.AreEqual(3000, CDbl(destino("Cantidad")))
        Assert.AreEqual("B005LIM", destino("IDEstadoVino"))
        Assert.AreEqual(1, p.OperacionVinoMaterial.Rows.Count)
        Assert.AreEqual(30, CDbl(p.OperacionVinoMaterial.Rows(0)("Cantidad")), 0.000001)
        Assert.AreEqual(destino("IDVino"), p.OperacionVinoMaterial.Rows(0)("IDVino"))
    End Sub

    <Test()> Public Sub UnaPlanificadaQueNoExisteQuedaEnLosErroresDeLaConfirmacion()
        Dim r As DataPrcPropuestaOperacionResultLog = CType(New DataEngine().RunProcess(GetType(PrcPropuestaOperacion), _
            New DataPrcPropuestaOperacion(enumBdgOrigenOperacion.Ninguna, OrigenOperacion.Planificado, New List(Of String) From {"NOEXISTE"}, True, True)), DataPrcPropuestaOperacionResultLog)
        Assert.AreEqual(1, r.logPropuesta.Errors.Length)
        Assert.AreEqual("NOEXISTE", r.logPropuesta.Errors(0).Elements)
        Assert.AreEqual(0, r.logPropuesta.CreatedElements.Length)
    End Sub

    <Test()> Public Sub LasReglasDeUnaLineaSonLasDeSuEntidad()
        Dim entrada As New BusinessData
        entrada("Cantidad") = 1000
        Dim linea As New BusinessData
        linea("IDAnada") = "2024"
        linea("Porcentaje") = 0
        linea("Cantidad") = 0
        linea = ExpertisApp.ExecuteTask(Of BdgGeneral.DataBRule, BusinessData)(AddressOf BdgGeneral.ApplyGeneralBRule, New BdgGeneral.DataBRule(linea, entrada, "BdgEntradaVinoAnada", "Porcentaje", 25))
        Assert.AreEqual(250, CDbl(linea("Cantidad")))
    End Sub

    <Test()> Public Sub UnaPropuestaGuardadaLlevaElVinoAlDepositoDestino()
        Dim deps As New List(Of DatosDeposito) From {New DatosDeposito("D099E", New Guid("c0990000-0000-0000-0000-000000000002"), True), New DatosDeposito("D099F", Guid.Empty, False)}
        Dim datos As New List(Of DataPropuestaDatosDepositos) From {New DataPropuestaDatosDepositos("B099TRA", Today, deps)}
        Dim r As DataPrcPropuestaOperacionResultLog = CType(New DataEngine().RunProcess(GetType(PrcPropuestaOperacion), _
            New DataPrcPropuestaOperacion(enumBdgOrigenOperacion.Real, OrigenOperacion.Diagrama, datos, True, True)), DataPrcPropuestaOperacionResultLog)
        Assert.AreEqual(0, r.logPropuesta.Errors.Length)
        Dim n As String = r.logPropuesta.CreatedElements(0).NElement
        Assert.AreEqual(2, New BdgOperacionVino().Filter(New FilterItem("NOperacion", FilterOperator.Equal, n)).Rows.Count)
        Dim dv As DataTable = New BdgDepositoVino().Filter(New FilterItem("IDDeposito", FilterOperator.Equal, "D099F"))
        Assert.AreEqual(400, CDbl(dv.Rows(0)("Cantidad")))
        Assert.AreEqual(0, New BdgDepositoVino().Filter(New FilterItem("IDDeposito", FilterOperator.Equal, "D099E")).Rows.Count)
    End Sub

    <Test()> Public Sub LaConfirmacionDeUnaPlanificadaGuardaSuOperacionRealYLaConfirma()
        Dim r As DataPrcPropuestaOperacionResultLog = CType(New DataEngine().RunProcess(GetType(PrcPropuestaOperacion), _
            New DataPrcPropuestaOperacion(enumBdgOrigenOperacion.Ninguna, OrigenOperacion.Planificado, New List(Of String) From {"OPP099-1"}, True, True)), DataPrcPropuestaOperacionResultLog)
        Assert.AreEqual(0, r.logPropuesta.Errors.Length)
        Dim plan As DataRow = New BdgOperacionPlan().SelOnPrimaryKey("OPP099-1").Rows(0)
        Assert.AreEqual(CInt(BdgEstadoOperacionPlan.Confirmado), CInt(plan("Estado")))
        Assert.AreEqual(r.logPropuesta.CreatedElements(0).NElement, plan("NOperacion"))
        Assert.AreEqual("OPP099-1", New BdgOperacion().SelOnPrimaryKey(plan("NOperacion")).Rows(0)("NOperacionPlan"))
        Assert.AreEqual(300, CDbl(New BdgDepositoVino().Filter(New FilterItem("IDDeposito", FilterOperator.Equal, "D099D")).Rows(0)("Cantidad")))
    End Sub

    <Test()> Public Sub LaPropuestaDeUnaOrdenVaDeSusLotesMarcadosASuLoteYDeposito()
        Dim dt As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf BdgGeneral.GetDTLotesMateriales, Nothing)
        dt.Rows.Add(990992, "T25", "D005A")
        ExpertisApp.ExecuteTask(Of BdgGeneral.clsActualizarLotesOF)(AddressOf BdgGeneral.ActualizarLotesOF, New BdgGeneral.clsActualizarLotesOF(990991, "T99", "D099A", dt))
        Dim r As DataPrcPropuestaOperacionResultLog = CType(New DataEngine().RunProcess(GetType(PrcPropuestaOperacion), _
            New DataPrcPropuestaOperacionOFs(enumBdgOrigenOperacion.Vino, OrigenOperacion.CodigoOrden, New Dictionary(Of Integer, Double) From {{990991, 40}}, "B005TRA", Today, True, False)), DataPrcPropuestaOperacionResultLog)
        Assert.AreEqual(0, r.logPropuesta.Errors.Length)
        Dim p As DataPrcPropuestaOperacionResult = r.lstPropuestas(0)
        Assert.AreEqual(990991, CInt(p.OperacionCabecera.Rows(0)("IDOrden")))
        Assert.AreEqual(40, CDbl(p.OperacionVinoOrigen.Rows(0)("Cantidad")))
        Assert.AreEqual("D099A", p.OperacionVinoDestino.Rows(0)("IDDeposito"))
        Assert.AreEqual("T99", p.OperacionVinoDestino.Rows(0)("Lote"))
    End Sub

End Class
