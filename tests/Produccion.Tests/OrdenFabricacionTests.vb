' Work orders (081 Produccion): an order made from a sales order or from a forecast (PrcCrearOF, as the
' planning and the order screens make them) takes its materials from the article's main structure
' (what each needs with its waste), its operations from the main route, its origin and its number;
' a report of its operation takes the material out of stock and puts the finished goods in, the
' order's made quantity follows and a released order starts, it closes by itself when all is made, and deleting the
' report gives everything back.
<TestFixture()> Public Class OrdenFabricacionTests

    Private mAlmacen As String
    Private mCentro As String

    <OneTimeSetUp()> Public Sub Abrir()
        TestSession.Open()
        MonedaInterna()
        Parametro("CONTROLPRO", "11")
        Parametro("CIERREAUOF", "1")
        mAlmacen = Almacen()
        mCentro = Centro(30)
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        TestSession.Close()
    End Sub

    Private Function Fabricado(ByVal componente As String, ByVal cantidad As Double, Optional ByVal merma As Double = 0) As String
        Return ArticuloFabricado(mAlmacen, enumofParametrosSalida.SalidaPrimeraOperacion, enumofParametrosEntrada.EntradaPorParte, merma, _
                                 New Object() {componente, cantidad}, New String() {mCentro})
    End Function

    <Test()> Public Sub UnaOrdenDeUnPedidoTomaSuEstructuraSuRutaYSuOrigen()
        Dim comp As String = Componente(mAlmacen, 100, 2)
        Dim art As String = Fabricado(comp, 2, 5)
        Dim orden As DataRow = OrdenCreada(CrearOF(art, mAlmacen, 50, enumofoTipoOrigen.ofPedido, "PV-1"))

        Assert.AreEqual(art, orden("IDArticulo"))
        Assert.AreEqual(mAlmacen, orden("IDAlmacen"))
        Assert.AreEqual(50, orden("QFabricar"))
        Assert.AreEqual(CInt(enumofEstado.Pendiente), orden("Estado"), "a new order is pending")
        StringAssert.StartsWith("OF", orden("NOrden"), "numbered by the orders' counter")
        Assert.AreEqual("E1", orden("IDEstructura"))
        Assert.AreEqual("R1", orden("IDRuta"))

        Dim mat As DataTable = Materiales(orden("IDOrden"))
        Assert.AreEqual(1, mat.Rows.Count)
        Assert.AreEqual(comp, mat.Rows(0)("IDComponente"))
        ' 2 a unit for 50 units with 5% waste.
        Assert.AreEqual(105, CDbl(mat.Rows(0)("QNecesaria")), 0.0001)
        Assert.AreEqual(0, mat.Rows(0)("QConsumida"))

        Dim ops As DataTable = Operaciones(orden("IDOrden"))
        Assert.AreEqual(1, ops.Rows.Count)
        Assert.AreEqual(mCentro, ops.Rows(0)("IDCentro"))
        Assert.AreEqual(50, ops.Rows(0)("QFabricar"), "the operation is to make the order's quantity")

        Dim origenes As DataTable = New OrdenFabricacionOrigen().Filter(New NumberFilterItem("IDOrden", orden("IDOrden")))
        Assert.AreEqual(1, origenes.Rows.Count)
        Assert.AreEqual(CInt(enumofoTipoOrigen.ofPedido), origenes.Rows(0)("TipoOrigen"))
        Assert.AreEqual("PV-1", origenes.Rows(0)("NOrigen"))
        Assert.AreEqual(50, origenes.Rows(0)("Cantidad"))
    End Sub

    <Test()> Public Sub UnaOrdenDeUnaPrevisionGuardaElTipoDeSuOrigen()
        Dim comp As String = Componente(mAlmacen, 100, 2)
        Dim art As String = Fabricado(comp, 1)
        Dim orden As DataRow = OrdenCreada(CrearOF(art, mAlmacen, 20, EnumOrigenPRDOF.PrevisionVenta, "PREV-1"))

        Assert.AreEqual(20, orden("QFabricar"))
        Assert.AreEqual(20, CDbl(Materiales(orden("IDOrden")).Rows(0)("QNecesaria")), 0.0001)
        Dim origenes As DataTable = New OrdenFabricacionOrigen().Filter(New NumberFilterItem("IDOrden", orden("IDOrden")))
        Assert.AreEqual(1, origenes.Rows.Count)
        Assert.AreEqual(CInt(EnumOrigenPRDOF.PrevisionVenta), origenes.Rows(0)("TipoOrigen"))
    End Sub

    <Test()> Public Sub UnArticuloQueNoEsDeFabricaNoDaOrden()
        Dim comp As String = Componente(mAlmacen, 10, 2)
        Dim log As LogProcess = CrearOF(comp, mAlmacen, 5, enumofoTipoOrigen.ofPedido, "PV-2")
        Assert.AreEqual(0, log.CreatedElements.Length)
        Assert.AreEqual(1, log.Errors.Length)
        StringAssert.Contains("no es de tipo Fábrica", log.Errors(0).MessageError)
    End Sub

    <Test()> Public Sub UnParteDeLaOperacionConsumeElMaterialYDaEntradaAlProducto()
        Dim comp As String = Componente(mAlmacen, 100, 2)
        Dim art As String = Fabricado(comp, 2, 5)
        Dim orden As DataRow = OrdenCreada(CrearOF(art, mAlmacen, 50, enumofoTipoOrigen.ofPedido, "PV-3"))

        Dim lanzada As DataTable = New OrdenFabricacion().SelOnPrimaryKey(orden("IDOrden"))
        lanzada.Rows(0)("Estado") = enumofEstado.Lanzada
        Dim bo As New OrdenFabricacion
        bo.Update(lanzada)
        Parte(orden("IDOrden"), 10, 20)

        ' 2 a unit with 5% waste for the 20 made.
        Assert.AreEqual(58, Stock(comp, mAlmacen), 0.0001, "the material left the warehouse")
        Assert.AreEqual(20, Stock(art, mAlmacen), 0.0001, "the finished goods came in")
        Dim o As DataRow = LeerOrden(orden("IDOrden"))
        Assert.AreEqual(20, o("QFabricada"))
        Assert.AreEqual(20, o("QIniciada"))
        Assert.AreEqual(CInt(enumofEstado.Iniciada), o("Estado"), "a released order starts with its first report")
        Assert.AreEqual(Today, o("FechaInicioReal"))
        Assert.AreEqual(42, CDbl(Materiales(orden("IDOrden")).Rows(0)("QConsumida")), 0.0001)
        Assert.AreEqual(20, Operaciones(orden("IDOrden")).Rows(0)("QBuena"))
    End Sub

    <Test()> Public Sub ElParteQueCompletaLaOrdenLaTerminaYLaCostea()
        Dim comp As String = Componente(mAlmacen, 100, 2)
        Dim art As String = Fabricado(comp, 1)
        Dim orden As DataRow = OrdenCreada(CrearOF(art, mAlmacen, 10, enumofoTipoOrigen.ofPedido, "PV-4"))

        Parte(orden("IDOrden"), 10, 4)
        Assert.AreNotEqual(CInt(enumofEstado.Terminada), LeerOrden(orden("IDOrden"))("Estado"))
        Parte(orden("IDOrden"), 10, 6)

        Dim o As DataRow = LeerOrden(orden("IDOrden"))
        Assert.AreEqual(10, o("QFabricada"))
        Assert.AreEqual(CInt(enumofEstado.Terminada), o("Estado"), "made what it was to make (CIERREAUOF)")
        Assert.AreEqual(Today, o("FechaFinReal"))
        ' 10 of the component at its movements' price, 2.
        Assert.AreEqual(20, CDbl(o("CosteMatA")), 0.0001)
    End Sub

    ''' <summary>
    ''' With the permanent inventory (INVPERMAN) the report that completes the order posts its closing
    ''' (its 20 of material) on the OFCierre templates' accounts; a report of the ended order after it
    ''' posts it no more.
    ''' </summary>
    <Test()> Public Sub ElParteQueTerminaLaOrdenContabilizaSuCierreUnaVez()
        Dim comp As String = Componente(mAlmacen, 100, 2)
        Dim art As String = Fabricado(comp, 1)
        Dim orden As DataRow = OrdenCreada(CrearOF(art, mAlmacen, 10, enumofoTipoOrigen.ofPedido, "PV-6"))
        ConParametro("INVPERMAN", "1",
            Sub()
                Parte(orden("IDOrden"), 10, 10)
                Parte(orden("IDOrden"), 10, 0, 1)
            End Sub)

        Dim f As New Filter
        f.Add(New NumberFilterItem("IDDocumento", orden("IDOrden")))
        f.Add(New NumberFilterItem("IDTipoApunte", CInt(enumDiarioTipoApunte.ElaboracionDeProductos)))
        Dim asiento As DataTable = New DataEngine().Filter("tbDiarioContable", f)
        CollectionAssert.AreEquivalent({"330000001 H 20", "710000001 D 20"},
            asiento.Rows.Cast(Of DataRow)().Select(Function(r) r("IDCContable") & " " & r("DH") & " " & Math.Abs(CDbl(r("ImpApunteA")))).ToList())
    End Sub

    <Test()> Public Sub BorrarElParteDevuelveElMaterialYSacaElProducto()
        Dim comp As String = Componente(mAlmacen, 100, 2)
        Dim art As String = Fabricado(comp, 3)
        Dim orden As DataRow = OrdenCreada(CrearOF(art, mAlmacen, 10, enumofoTipoOrigen.ofPedido, "PV-5"))
        Dim idParte As Integer = Parte(orden("IDOrden"), 10, 5)
        Assert.AreEqual(85, Stock(comp, mAlmacen), 0.0001)
        Assert.AreEqual(5, Stock(art, mAlmacen), 0.0001)

        Dim bo As New OFControl
        bo.Delete(bo.SelOnPrimaryKey(idParte))

        Assert.AreEqual(100, Stock(comp, mAlmacen), 0.0001, "the material is back")
        Assert.AreEqual(0, Stock(art, mAlmacen), 0.0001, "the goods are out again")
        Dim o As DataRow = LeerOrden(orden("IDOrden"))
        Assert.AreEqual(0, o("QFabricada"))
        Assert.AreEqual(0, CDbl(Materiales(orden("IDOrden")).Rows(0)("QConsumida")), 0.0001)
    End Sub

    <Test()> Public Sub ConSalidaEnLaUltimaOperacionElPrimerParteNoConsume()
        Dim comp As String = Componente(mAlmacen, 100, 2)
        Dim otro As String = Centro(30)
        Dim art As String = ArticuloFabricado(mAlmacen, enumofParametrosSalida.SalidaUltimaOperacion, enumofParametrosEntrada.EntradaPorParte, 0, _
                                              New Object() {comp, 1}, New String() {mCentro, otro})
        Dim orden As DataRow = OrdenCreada(CrearOF(art, mAlmacen, 10, enumofoTipoOrigen.ofPedido, "PV-6"))

        Parte(orden("IDOrden"), 10, 10)
        Assert.AreEqual(100, Stock(comp, mAlmacen), 0.0001, "the first operation issues nothing")
        Assert.AreEqual(0, Stock(art, mAlmacen), 0.0001, "nor do its goods enter")

        Parte(orden("IDOrden"), 20, 10)
        Assert.AreEqual(90, Stock(comp, mAlmacen), 0.0001, "the last one issues the material")
        Assert.AreEqual(10, Stock(art, mAlmacen), 0.0001, "and its goods enter")
    End Sub

    <Test()> Public Sub SoloSeBorraUnaOrdenPlanificada()
        Dim comp As String = Componente(mAlmacen, 100, 2)
        Dim art As String = Fabricado(comp, 1)
        Dim orden As DataRow = OrdenCreada(CrearOF(art, mAlmacen, 10, enumofoTipoOrigen.ofPedido, "PV-7"))
        Dim bo As New OrdenFabricacion
        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() bo.Delete(bo.SelOnPrimaryKey(orden("IDOrden"))))
        StringAssert.Contains("cuyo Estado sea 'Planificado'", Mensaje(ex))
    End Sub

    <Test()> Public Sub UnAjusteNegativoQueNoPuedeMoverUnComponenteNoMueveNada()
        ' OF045-0001 (990450, 5 tables made in A4ALM): its tables would leave, but the unknown component
        ' can't come back, so the adjustment is undone whole (BdgOperacion.AjusteNegativoOF).
        Dim mesas As Double = CDbl(New ArticuloAlmacen().SelOnPrimaryKey("P045-MESA", "A4ALM").Rows(0)("StockFisico"))
        Dim componentes As New DataTable
        For Each c As String In {"IDOrdenEstructura", "IDComponente", "IDAlmacen", "QDescontar", "Lote", "Ubicacion"}
            componentes.Columns.Add(c)
        Next
        componentes.Rows.Add(0, "P045-NOEXISTE", "A4ALM", -1, DBNull.Value, DBNull.Value)
        Dim datos As New Cyrinex.Expertis.Business.Bodega.BdgOperacion.dataAjusteNegativoOF(990450, "OF045-0001", 5, "P045-MESA", "A4ALM", "", "", Today, -1, 8, componentes, 7)
        Dim r As StockUpdateData() = New DataEngine().ExecuteTask(GetType(Cyrinex.Expertis.Business.Bodega.BdgOperacion), "AjusteNegativoOF", datos)
        Assert.AreEqual(EstadoStock.Erroneo, r.Last().Estado)
        Assert.AreEqual(mesas, CDbl(New ArticuloAlmacen().SelOnPrimaryKey("P045-MESA", "A4ALM").Rows(0)("StockFisico")))
        Assert.AreEqual(5, CDbl(New OrdenFabricacion().SelOnPrimaryKey(990450).Rows(0)("QFabricada")))
    End Sub

    ''' <summary>
    ''' Changing the route of an order whose materials are gone (ProcesoOF.LimpiarOperaciones) takes
    ''' the old route's operation away before the new route's is made: only R2's operation is left.
    ''' </summary>
    <Test()> Public Sub CambiarLaRutaDeUnaOrdenSinMaterialesCambiaSusOperaciones()
        Dim comp As String = Componente(mAlmacen, 100, 2)
        Dim art As String = Fabricado(comp, 1)
        Dim otro As String = Centro(30)
        Insertar(New ArticuloRuta(), "IDArticulo", art, "IDRuta", "R2", "DescRuta", "Otra ruta", "Principal", False)
        Insertar(New Ruta(), "IDRutaOp", NuevoID(), "IDArticulo", art, "IDRuta", "R2", "Secuencia", 10, "TipoOperacion", CInt(enumtrTipoOperacion.trOperacion), _
                 "IDOperacion", Operacion(), "DescOperacion", "Otra operación", "IDCentro", otro, "TiempoEjecUnit", 6, _
                 "UdTiempoEjec", CInt(enumstdUdTiempo.Minutos), "TiempoPrep", 0, "UdTiempoPrep", CInt(enumstdUdTiempo.Minutos), "ControlProduccion", True)
        Dim orden As DataRow = OrdenCreada(CrearOF(art, mAlmacen, 10, enumofoTipoOrigen.ofPedido, "PV-8"))
        Dim mat As New OrdenEstructura
        mat.Delete(Materiales(orden("IDOrden")))

        Dim bo As New OrdenFabricacion
        Dim dt As DataTable = bo.SelOnPrimaryKey(orden("IDOrden"))
        dt.Rows(0)("IDRuta") = "R2"
        bo.Update(dt)

        Dim ops As DataTable = Operaciones(orden("IDOrden"))
        Assert.AreEqual(1, ops.Rows.Count)
        Assert.AreEqual(otro, ops.Rows(0)("IDCentro"))
    End Sub

    ''' <summary>
    ''' The materials to buy for checked orders that have none left (CISituacionFabrica's action,
    ''' OrdenEstructura.CalculoNecesidades) are an empty table, which the requirements screen shows.
    ''' </summary>
    <Test()> Public Sub LasNecesidadesDeUnaOrdenSinMaterialesSonUnaTablaVacia()
        Dim comp As String = Componente(mAlmacen, 100, 2)
        Dim art As String = Fabricado(comp, 1)
        Dim orden As DataRow = OrdenCreada(CrearOF(art, mAlmacen, 10, enumofoTipoOrigen.ofPedido, "PV-9"))
        Dim mat As New OrdenEstructura
        mat.Delete(Materiales(orden("IDOrden")))

        Dim datos As New OrdenEstructura.DatosCalcNecesidades
        datos.StrWhere = "IDOrden IN (" & orden("IDOrden") & ")"
        datos.MaterialCompra = True
        Dim dt As DataTable = CType(Tarea(GetType(OrdenEstructura), "CalculoNecesidades", datos), DataTable)
        Assert.IsNotNull(dt)
        Assert.AreEqual(0, dt.Rows.Count)
    End Sub

    ''' <summary>
    ''' An order's end date by its lead time (ProcesoOF.CalcularFecha, as grouped demand dates it) counts
    ''' the days each month has: 25 February 2026 plus 5 is 2 March, and 3 March less 5 is 26 February.
    ''' </summary>
    <Test()> Public Sub ElPlazoQuePasaDeMesCuentaLosDiasDeCadaMes()
        Dim datos As New ProcesoOF.DatosCalcularFecha
        datos.IDArticulo = Componente(mAlmacen, 0, 1)
        datos.IDAlmacen = mAlmacen
        datos.Fecha = New Date(2026, 2, 25)
        datos.Plazo = 5
        Assert.AreEqual(New Date(2026, 3, 2), CDate(Tarea(GetType(ProcesoOF), "CalcularFecha", datos)))
        datos.Fecha = New Date(2026, 3, 3)
        datos.FechaInicio = True
        Assert.AreEqual(New Date(2026, 2, 26), CDate(Tarea(GetType(ProcesoOF), "CalcularFecha", datos)))
    End Sub

    ''' <summary>
    ''' A report's rejected line (OFControlRechazo) keeps its quantity the production units times the
    ''' factor when the factor changes, as when the units change: 3 units at factor 2.5 are 7.5.
    ''' </summary>
    <Test()> Public Sub ElFactorDeUnRechazoMultiplicaSusUnidades()
        Dim linea As New BusinessData
        linea("QRechazadaUdProduccion") = 3
        linea("QRechazada") = 3
        linea = New OFControlRechazo().ApplyBusinessRule("FactorProduccion", 2.5, linea, New BusinessData)
        Assert.AreEqual(7.5, CDbl(linea("QRechazada")), 0.0001)
    End Sub

    ''' <summary>
    ''' The same for a report's doubtful line (OFControlDudosa): 3 units at factor 2.5 are 7.5.
    ''' </summary>
    <Test()> Public Sub ElFactorDeUnaDudosaMultiplicaSusUnidades()
        Dim linea As New BusinessData
        linea("QDudosaUdProduccion") = 3
        linea("QDudosa") = 3
        linea = New OFControlDudosa().ApplyBusinessRule("FactorProduccion", 2.5, linea, New BusinessData)
        Assert.AreEqual(7.5, CDbl(linea("QDudosa")), 0.0001)
    End Sub

    ''' <summary>
    ''' Moving an order's operation to an alternative centre of its route step (OrdenRuta.CambioCentro)
    ''' takes the step's times with their units: the execution time unit back to the step's minutes.
    ''' </summary>
    <Test()> Public Sub ElCentroAlternativoDeLaOperacionLeDaLaUnidadDeTiempoDeLaRuta()
        Dim comp As String = Componente(mAlmacen, 100, 2)
        Dim art As String = Fabricado(comp, 1)
        Dim otro As String = Centro(30)
        Dim idRutaOp As Integer = New Ruta().Filter(New StringFilterItem("IDArticulo", art)).Rows(0)("IDRutaOp")
        Insertar(New RutaAlternativo(), "ID", NuevoID(), "IDRutaOp", idRutaOp, "IDCentro", otro)
        Dim orden As DataRow = OrdenCreada(CrearOF(art, mAlmacen, 10, enumofoTipoOrigen.ofPedido, "PV-10"))

        Dim op As DataRow = Operaciones(orden("IDOrden")).Rows(0)
        op("UdTiempoEjec") = CInt(enumstdUdTiempo.Horas)
        op = New OrdenRuta().ApplyBusinessRule("IDCentro", otro, op, New BusinessData)
        Assert.AreEqual(otro, op("IDCentro"))
        Assert.AreEqual(CInt(enumstdUdTiempo.Minutos), CInt(op("UdTiempoEjec")))
    End Sub

End Class
