' Production planning (079 Planificacion), as the planning screen launches it (PlanificacionFabricacion
' .LanzamientoPlanificacion through ExpertisApp.ExecuteTask): the user's open sales orders and work
' orders enter the plan; each made article's demand takes its stock first, what is left is its net
' need, and that need, exploded through the article's main structure, is the demand of its made
' components, which take their own stock in turn; the needs are grouped by article into the
' quantities to make; the purchase planning asks for what the bought components lack. The grouping
' on its own: lots, safety stock and supplies in progress.
<TestFixture()> Public Class PlanificacionTests

    Private mAlmacen As String

    <OneTimeSetUp()> Public Sub Abrir()
        TestSession.Open()
        MonedaInterna()
        mAlmacen = Almacen()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        TestSession.Close()
    End Sub

    ''' <summary>The session user's production parameters: the sources to plan and the grouping.</summary>
    Private Sub ParametrosFabricacion(ByVal pedidos As Boolean, ByVal ofs As Boolean, Optional ByVal considerarLote As Boolean = False, _
                                      Optional ByVal stockSeguridad As Boolean = False)
        Dim bo As New Cyrinex.Expertis.Business.Planificacion.ParamPlanifFabricacion
        Dim dt As DataTable = bo.SelOnPrimaryKey(TestSession.Token.UserID)
        If dt.Rows.Count = 0 Then
            dt = bo.AddNew()
            dt.Rows.Add(dt.NewRow())
        End If
        Dim dr As DataRow = dt.Rows(0)
        dr("IDUsuario") = TestSession.Token.UserID
        dr("IncluirPedidosVenta") = If(pedidos, 1, 0)
        dr("IncluirOFs") = If(ofs, 1, 0)
        dr("IncluirOFsIntermedios") = If(ofs, 1, 0)
        dr("IncluirProgramasVenta") = 0
        dr("IncluirPrevisionesVenta") = 0
        dr("DiasAgrupacion") = 0
        dr("FechaHasta") = DBNull.Value
        dr("Pec") = 0
        dr("ConsiderarLote") = If(considerarLote, 1, 0)
        dr("StockSeguridad") = If(stockSeguridad, 1, 0)
        dr("PorcentajeRechazo") = 0
        bo.Update(dt)
    End Sub

    ''' <summary>A row saved as it stands (the order screens' own rules are not what is tried here).</summary>
    Private Sub Fila(ByVal entidad As String, ByVal ParamArray valores() As Object)
        Dim dt As New DataTable(entidad)
        Dim fila As New List(Of Object)
        For i As Integer = 0 To valores.Length - 1 Step 2
            dt.Columns.Add(CStr(valores(i)), valores(i + 1).GetType())
            fila.Add(valores(i + 1))
        Next
        dt.Rows.Add(fila.ToArray())
        Using TestSession.EnterCall()
            BusinessHelper.UpdateTable(dt)
        End Using
    End Sub

    ''' <summary>An open sales order of one line: the article, the quantity, the delivery date.</summary>
    Private Function PedidoVenta(ByVal articulo As String, ByVal cantidad As Double, ByVal entrega As Date) As String
        Dim idPedido As Integer = NuevoID()
        Dim nPedido As String = NuevoCodigo("PV")
        Fila("PedidoVentaCabecera", "IDPedido", idPedido, "NPedido", nPedido, "FechaPedido", Today, "IDMoneda", Moneda)
        Fila("PedidoVentaLinea", "IDLineaPedido", NuevoID(), "IDPedido", idPedido, "IDArticulo", articulo, "IDAlmacen", mAlmacen, _
             "QPedida", cantidad, "QServida", 0.0, "Estado", 0, "FechaEntrega", entrega)
        Return nPedido
    End Function

    Private Sub PonerStock(ByVal articulo As String, ByVal stock As Double)
        Dim bo As New ArticuloAlmacen
        Dim dt As DataTable = bo.SelOnPrimaryKey(articulo, mAlmacen)
        dt.Rows(0)("StockFisico") = stock
        Using TestSession.EnterCall()
            BusinessHelper.UpdateTable(dt)
        End Using
    End Sub

    Private Function Fabricado(ByVal componente As String, ByVal cantidad As Double) As String
        Return ArticuloFabricado(mAlmacen, enumofParametrosSalida.SalidaPrimeraOperacion, enumofParametrosEntrada.EntradaPorParte, 0, _
                                 New Object() {componente, cantidad}, New String() {})
    End Function

    Private Function Necesidades(ByVal articulo As String) As DataTable
        Dim f As New Filter
        f.Add(New StringFilterItem("IDArticulo", articulo))
        Return New Cyrinex.Expertis.Business.Planificacion.NecesidadesFabricacion().Filter(f, "FechaNecesidad, IDNecesidad")
    End Function

    Private Function Agrupadas(ByVal articulo As String) As DataTable
        Dim f As New Filter
        f.Add(New StringFilterItem("IDArticulo", articulo))
        Return New Cyrinex.Expertis.Business.Planificacion.NecesidadesFabricacionAgrup().Filter(f, "IDGrupo")
    End Function

    Private Sub Planificar()
        Tarea(GetType(Cyrinex.Expertis.Business.Planificacion.PlanificacionFabricacion), "LanzamientoPlanificacion", Nothing)
    End Sub

    <Test()> Public Sub UnPedidoDaLaNecesidadNetaDelArticuloYLaDeSusComponentesFabricados()
        Dim comp As String = Componente(mAlmacen, 1000, 1)
        Dim intermedio As String = Fabricado(comp, 1)
        Dim final As String = Fabricado(intermedio, 2)
        PonerStock(final, 10)
        PonerStock(intermedio, 30)
        ParametrosFabricacion(True, False)
        Dim npedido As String = PedidoVenta(final, 50, Today.AddDays(30))

        Planificar()

        ' The order's 50 take the 10 in stock: 40 to make.
        Dim nf As DataTable = Necesidades(final)
        Assert.AreEqual(1, nf.Rows.Count)
        Assert.AreEqual(50, CDbl(nf.Rows(0)("Cantidad")), 0.0001)
        Assert.AreEqual(40, CDbl(nf.Rows(0)("Necesidad")), 0.0001)
        Assert.AreEqual(10, CDbl(nf.Rows(0)("StockInicial")), 0.0001)
        Assert.AreEqual(npedido, nf.Rows(0)("NDocumento"))
        Assert.AreEqual(CInt(enumTipoOrigenPlanif.Pedidos), nf.Rows(0)("Origen"))
        ' Its 40 need 2 each of the intermediate: 80, of which 30 in stock, 50 to make; the bought
        ' component is not the production planning's.
        Dim ni As DataTable = Necesidades(intermedio)
        Assert.AreEqual(1, ni.Rows.Count)
        Assert.AreEqual(80, CDbl(ni.Rows(0)("Cantidad")), 0.0001)
        Assert.AreEqual(50, CDbl(ni.Rows(0)("Necesidad")), 0.0001)
        Assert.AreEqual(final, ni.Rows(0)("IDArticuloAnterior"))
        Assert.AreEqual(CInt(enumTipoOrigenPlanif.ExpPedidos), ni.Rows(0)("Origen"), "an exploded need of a sales order")
        Assert.AreEqual(0, Necesidades(comp).Rows.Count)
        ' Grouped, as the screen shows what to make.
        Assert.AreEqual(40, CDbl(Agrupadas(final).Rows(0)("Necesidad")), 0.0001)
        Assert.AreEqual(50, CDbl(Agrupadas(intermedio).Rows(0)("Necesidad")), 0.0001)
    End Sub

    <Test()> Public Sub UnaOrdenEnCursoCubreLaNecesidadDelPedido()
        Dim comp As String = Componente(mAlmacen, 1000, 1)
        Dim final As String = Fabricado(comp, 1)
        ParametrosFabricacion(True, True)
        PedidoVenta(final, 30, Today.AddDays(20))
        OrdenCreada(CrearOF(final, mAlmacen, 25, enumofoTipoOrigen.ofPedido, "PV-X"))

        Planificar()

        ' 30 ordered and none in stock, of which 25 are being made: 5 left to make.
        Dim g As DataTable = Agrupadas(final)
        Assert.AreEqual(1, g.Rows.Count)
        Assert.AreEqual(30, CDbl(g.Rows(0)("Fabricar")), 0.0001)
        Assert.AreEqual(25, CDbl(g.Rows(0)("EnCurso")), 0.0001)
        Assert.AreEqual(5, CDbl(g.Rows(0)("Necesidad")), 0.0001)
    End Sub

    <Test()> Public Sub SinDemandaNoHayNecesidades()
        Dim comp As String = Componente(mAlmacen, 1000, 1)
        Dim final As String = Fabricado(comp, 1)
        ParametrosFabricacion(True, False)

        Planificar()

        Assert.AreEqual(0, Necesidades(final).Rows.Count)
    End Sub

    ''' <summary>The session user's purchase parameters: sales orders planned, no grouping days, no lots.</summary>
    Private Sub ParametrosCompras()
        Dim bo As New Cyrinex.Expertis.Business.Planificacion.ParamPlanifCompras
        Dim dt As DataTable = bo.SelOnPrimaryKey(TestSession.Token.UserID)
        If dt.Rows.Count = 0 Then
            dt = bo.AddNew()
            dt.Rows.Add(dt.NewRow())
        End If
        Dim dr As DataRow = dt.Rows(0)
        dr("IDUsuario") = TestSession.Token.UserID
        dr("IncluirPedidosVenta") = 1
        dr("IncluirOFs") = 0
        dr("IncluirOFsIntermedios") = 0
        dr("IncluirOrdenesCompra") = 0
        dr("IncluirProgramasVenta") = 0
        dr("IncluirPrevisionesVenta") = 0
        dr("DiasAgrupacion") = 0
        dr("FechaHasta") = DBNull.Value
        dr("Pec") = 0
        dr("ConsiderarLote") = 0
        dr("StockSeguridad") = 0
        bo.Update(dt)
    End Sub

    <Test()> Public Sub LaPlanificacionDeComprasPideLoQueFaltaDeLosComponentesComprados()
        Dim comp As String = Componente(mAlmacen, 30, 1)
        Dim final As String = Fabricado(comp, 2)
        ' The component is bought (as every article by default); the made article is not.
        Dim art As DataTable = New Articulo().SelOnPrimaryKey(final)
        art.Rows(0)("Compra") = False
        Using TestSession.EnterCall()
            BusinessHelper.UpdateTable(art)
        End Using
        ParametrosCompras()
        PedidoVenta(final, 50, Today.AddDays(30))

        Tarea(GetType(Cyrinex.Expertis.Business.Planificacion.PlanificacionCompras), "LanzamientoPlanificacion", Nothing)

        ' 50 to make need 2 each of the component: 100, of which 30 in stock: 70 to buy.
        Dim f As New Filter
        f.Add(New StringFilterItem("IDArticulo", comp))
        Dim nc As DataTable = New Cyrinex.Expertis.Business.Planificacion.NecesidadesCompra().Filter(f)
        Assert.AreEqual(1, nc.Rows.Count)
        Assert.AreEqual(100, CDbl(nc.Rows(0)("Cantidad")), 0.0001)
        Assert.AreEqual(70, CDbl(nc.Rows(0)("Necesidad")), 0.0001)
        Assert.AreEqual(final, nc.Rows(0)("IDArticuloAnterior"))
        Dim g As DataTable = New Cyrinex.Expertis.Business.Planificacion.NecesidadesCompraAgrup().Filter(f)
        Assert.AreEqual(1, g.Rows.Count)
        Assert.AreEqual(70, CDbl(g.Rows(0)("Comprar")), 0.0001)
        ' The made article is not bought: no purchase need of its own.
        Dim ff As New Filter
        ff.Add(New StringFilterItem("IDArticulo", final))
        Assert.AreEqual(0, New Cyrinex.Expertis.Business.Planificacion.NecesidadesCompra().Filter(ff).Rows.Count)
    End Sub

    ''' <summary>AnotarGrupo, the grouping of an article's needs: safety stock, supplies in progress, lot.</summary>
    <Test()> Public Sub ElGrupoDescuentaStockYEnCursoYSubeAlLote()
        Dim comp As String = Componente(mAlmacen, 1000, 1)
        Dim final As String = Fabricado(comp, 1)
        Dim dt As DataTable = New Cyrinex.Expertis.Business.Planificacion.NecesidadesFabricacionAgrup().AddNew()
        Dim data As New Cyrinex.Expertis.Business.Planificacion.PlanificacionFabricacion.DataAnotarGrupo(final, dt, 100, 20, 30, 0, 150, 100, 10, 1, Today, 0, _
                                        New Cyrinex.Expertis.Business.Planificacion.CacheCalendario, TestSession.Token.UserID)
        ProcessServer.ExecuteTask(Of Cyrinex.Expertis.Business.Planificacion.PlanificacionFabricacion.DataAnotarGrupo)( _
            AddressOf Cyrinex.Expertis.Business.Planificacion.PlanificacionFabricacion.AnotarGrupo, data, New ServiceProvider)
        ' 100 needed + 20 safety - 30 in stock = 90, less 10 in progress = 80, raised to the lot of 150.
        Assert.AreEqual(1, dt.Rows.Count)
        Assert.AreEqual(90, CDbl(dt.Rows(0)("Fabricar")), 0.0001)
        Assert.AreEqual(150, CDbl(dt.Rows(0)("Necesidad")), 0.0001)
        Assert.AreEqual(90, CDbl(dt.Rows(0)("StockFinal")), 0.0001, "150 + 10 + 30 - 100")
        Assert.AreEqual(90, data.StockI, 0.0001, "the next group starts from it")
        Assert.AreEqual(2, data.IDGrupo)
    End Sub

End Class
