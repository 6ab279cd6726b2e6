' Purchase requests (068 SolicitudCompraCabecera/Linea): made by the purchase planning
' (PrcCrearSolicitudCompraPlanif, screen 048) one per response deadline, with their lines priced,
' placed and specified; saved from their screen (057) with its checks; closed, denied and given
' their default suppliers from the requests screen.
<TestFixture()> Public Class SolicitudesTests

    Private UD As String
    Private Alm As String
    Private ContadorSolicitud As String
    Private Operario As String

    <OneTimeSetUp()> Public Sub Abrir()
        TestSession.Open()
        MonedaInterna()
        UD = Unidad()
        Alm = Almacen("CG1")
        ContadorSolicitud = Contador(GetType(SolicitudCompraCabecera).Name, True)
        Operario = NuevoCodigo("O").Substring(0, 8)
        Insertar(New Cyrinex.Expertis.Business.General.Operario(), "IDOperario", Operario, "DescOperario", "Operario " & Operario)
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        TestSession.Close()
    End Sub

    Private Function Planificar(ByVal dt As DataTable, Optional ByVal contador As String = Nothing) As LogProcess
        Dim data As New DataPrcCrearSolicitudCompraPlanif(dt, If(contador, ContadorSolicitud), Operario, "CG1")
        Return Ejecutar(GetType(PrcCrearSolicitudCompraPlanif), data)
    End Function

    ''' <summary>A request of one line per article (quantity 10, no supplier), made by the planning.</summary>
    Private Function Solicitud(ByVal ParamArray articulos() As String) As String
        Dim dt As DataTable = Planificacion()
        For Each a As String In articulos
            dt.Rows.Add(a, "Artículo " & a, UD, DBNull.Value, Today.AddDays(20), Today.AddDays(5), 10, 0)
        Next
        Return Planificar(dt).CreatedElements(0).NElement
    End Function

    <Test()> Public Sub LaPlanificacionCreaUnaSolicitudPorFechaTopeConSusLineasValoradasYEspecificadas()
        Dim prv As String = Proveedor()
        Dim a1 As String = Articulo(UD, Alm)
        Dim a2 As String = Articulo(UD, Alm)
        Insertar(New Plantilla(), "IDPlantilla", NuevoID(), "IDArticulo", a1, "Descripcion", "Color")
        Insertar(New Plantilla(), "IDPlantilla", NuevoID(), "IDArticulo", a1, "Descripcion", "Acabado")
        Dim tope1 As Date = Today.AddDays(5), tope2 As Date = Today.AddDays(9)
        Dim dt As DataTable = Planificacion()
        dt.Rows.Add(a1, "Uno", UD, prv, Today.AddDays(20), tope1, 10, 2.5)
        dt.Rows.Add(a2, "Dos", UD, DBNull.Value, Today.AddDays(21), tope1, 4, 7)
        dt.Rows.Add(a2, "Dos", UD, prv, Today.AddDays(30), tope2, 6, 7)

        Dim log As LogProcess = Planificar(dt)

        Assert.AreEqual(0, log.Errors.Length)
        Assert.AreEqual(2, log.CreatedElements.Length, "one request per response deadline")
        Dim sol1 As String = log.CreatedElements(0).NElement
        StringAssert.StartsWith(ContadorSolicitud.Substring(1, 5) & "-", sol1, "numbered by the process counter")
        Dim cab As DataRow = New SolicitudCompraCabecera().SelOnPrimaryKey(sol1).Rows(0)
        Assert.AreEqual(ContadorSolicitud, cab("IDContador"))
        Assert.AreEqual(Operario, cab("IDOperario"))
        Assert.AreEqual("CG1", cab("IDCentroGestion"))
        Assert.AreEqual(tope1, cab("FechaTopeResp"))
        Assert.AreEqual(Today, cab("FechaSolicitud"))

        Dim lineas As DataTable = LineasSolicitud(sol1)
        Assert.AreEqual(2, lineas.Rows.Count)
        Dim l1 As DataRow = lineas.Select("IDArticulo = '" & a1 & "'")(0)
        Assert.AreEqual(10, l1("QSolicitada"))
        Assert.AreEqual(2.5, l1("Precio"), "the planned price")
        Assert.AreEqual(prv, l1("IDProveedor"))
        Assert.AreEqual(Alm, l1("IDAlmacen"), "the article's warehouse of the request's centre")
        Assert.AreEqual(enumscEstado.scEstPendiente, CType(l1("Estado"), enumscEstado))
        Assert.AreEqual(tope1, l1("FechaTopeResp"))
        Dim l2 As DataRow = lineas.Select("IDArticulo = '" & a2 & "'")(0)
        Assert.IsTrue(IsDBNull(l2("IDProveedor")))

        Dim esp As DataTable = New SolicitudEspecificacion().Filter(New NumberFilterItem("IDLineaSolicitud", l1("IDLineaSolicitud")))
        CollectionAssert.AreEquivalent(New String() {"Color", "Acabado"}, esp.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("DescEspecificacion"))).ToArray(), _
                                       "the article's template")
        Assert.AreEqual(0, New SolicitudEspecificacion().Filter(New NumberFilterItem("IDLineaSolicitud", l2("IDLineaSolicitud"))).Rows.Count)

        Dim sol2 As String = log.CreatedElements(1).NElement
        Assert.AreEqual(1, LineasSolicitud(sol2).Rows.Count)
        Assert.AreEqual(6, LineasSolicitud(sol2).Rows(0)("QSolicitada"))
    End Sub

    <Test()> Public Sub OtroArticuloEnLaLineaCambiaSusEspecificacionesGuardadas()
        Dim a1 As String = Articulo(UD, Alm)
        Dim a2 As String = Articulo(UD, Alm)
        Insertar(New Plantilla(), "IDPlantilla", NuevoID(), "IDArticulo", a1, "Descripcion", "Color")
        Insertar(New Plantilla(), "IDPlantilla", NuevoID(), "IDArticulo", a2, "Descripcion", "Talla")
        Dim sol As String = Solicitud(a1)
        Dim cab As DataTable = New SolicitudCompraCabecera().SelOnPrimaryKey(sol)
        Dim lineas As DataTable = LineasSolicitud(sol)
        lineas.Rows(0)("IDArticulo") = a2

        Dim pkg As New UpdatePackage(GetType(SolicitudCompraCabecera).Name, cab)
        pkg.Add(GetType(SolicitudCompraLinea).Name, lineas)
        Dim bo As New SolicitudCompraCabecera
        bo.Update(pkg)

        Dim esp As DataTable = New SolicitudEspecificacion().Filter(New NumberFilterItem("IDLineaSolicitud", lineas.Rows(0)("IDLineaSolicitud")))
        CollectionAssert.AreEquivalent(New String() {"Talla"}, esp.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("DescEspecificacion"))).ToArray(), _
                                       "the new article's template replaces the old one's")
    End Sub

    <Test()> Public Sub UnaLineaEnOtraUnidadQueLaDeCompraDelArticuloSeConvierte()
        Dim caja As String = Unidad()
        Dim a As String = Articulo(UD, Alm)
        Insertar(New ArticuloUnidadAB(), "IDArticulo", a, "IDUdMedidaA", UD, "IDUdMedidaB", caja, "Factor", 12)
        Dim dt As DataTable = Planificacion()
        dt.Rows.Add(a, "Uno", caja, DBNull.Value, Today.AddDays(20), Today.AddDays(5), 5, 0)

        Dim sol As String = Planificar(dt).CreatedElements(0).NElement

        Dim l As DataRow = LineasSolicitud(sol).Rows(0)
        Assert.AreEqual(caja, l("IDUdCompra"))
        Assert.AreEqual(60, l("QSolicitada"), "5 by the article's factor 12")
    End Sub

    <Test()> Public Sub UnaSolicitudQueFallaSeAnotaYLaPlanificacionSigueConLaSiguiente()
        Dim a As String = Articulo(UD, Alm)
        Dim dt As DataTable = Planificacion()
        dt.Rows.Add(NuevoCodigo("X"), "No existe", UD, DBNull.Value, Today.AddDays(20), Today.AddDays(5), 1, 0)
        dt.Rows.Add(a, "Uno", UD, DBNull.Value, Today.AddDays(20), Today.AddDays(6), 1, 0)

        Dim log As LogProcess = Planificar(dt)

        Assert.AreEqual(1, log.Errors.Length)
        StringAssert.Contains("Planificación", log.Errors(0).Elements)
        StringAssert.Contains("no existe", log.Errors(0).MessageError)
        Assert.AreEqual(1, log.CreatedElements.Length)
        Assert.AreEqual(a, LineasSolicitud(log.CreatedElements(0).NElement).Rows(0)("IDArticulo"))
    End Sub

    <Test()> Public Sub ElContadorDebeSerDeLasSolicitudes()
        Dim otro As String = Contador("OfertaCabecera")
        Dim dt As DataTable = Planificacion()
        dt.Rows.Add(Articulo(UD, Alm), "Uno", UD, DBNull.Value, Today.AddDays(20), Today.AddDays(5), 1, 0)

        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() Planificar(dt, otro))
        StringAssert.Contains("no está asignado", Mensaje(ex))
    End Sub

    <Test()> Public Sub LaSolicitudSeGuardaDesdeSuPantallaConNumeroDelContadorYSusComprobaciones()
        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() GuardarFicha(New SolicitudCompraCabecera(), "IDOperario", DBNull.Value))
        StringAssert.Contains("Debe introducir un operario.", Mensaje(ex))
        ex = Assert.Catch(Of Exception)(Sub() GuardarFicha(New SolicitudCompraCabecera(), "IDOperario", "NOEXISTE"))
        StringAssert.Contains("El Operario introducido no existe.", Mensaje(ex))
        ex = Assert.Catch(Of Exception)(Sub() GuardarFicha(New SolicitudCompraCabecera(), "IDOperario", Operario, "FechaTopeResp", Today.AddDays(-1)))
        StringAssert.Contains("no puede ser anterior a la Fecha de Solicitud", Mensaje(ex))

        Dim dt As DataTable = Ficha(New SolicitudCompraCabecera(), "IDOperario", Operario, "FechaTopeResp", Today.AddDays(3), "IDContador", ContadorSolicitud)
        GuardarTabla(GetType(SolicitudCompraCabecera).Name, dt)

        Dim guardadas As DataTable = New SolicitudCompraCabecera().Filter(New StringFilterItem("IDContador", ContadorSolicitud), "IDSolicitud DESC")
        Dim cab As DataRow = guardadas.Rows(0)
        StringAssert.StartsWith(ContadorSolicitud.Substring(1, 5) & "-", cab("IDSolicitud"))
        Assert.AreEqual(Operario, cab("IDOperario"))
        Assert.AreEqual(Today, cab("FechaSolicitud"))
    End Sub

    <Test()> Public Sub ElCentroDeGestionDeLaSolicitudTraeSuAlmacenPrincipal()
        Dim cg As String = NuevoCodigo("G")
        Insertar(New CentroGestion(), "IDCentroGestion", cg, "DescCentroGestion", "Centro " & cg)
        Insertar(New Cyrinex.Expertis.Business.Negocio.Almacen(), "IDAlmacen", NuevoCodigo("W"), "DescAlmacen", "Otro", "IDCentroGestion", cg, "Principal", False)
        Dim principal As String = NuevoCodigo("W")
        Insertar(New Cyrinex.Expertis.Business.Negocio.Almacen(), "IDAlmacen", principal, "DescAlmacen", "Principal", "IDCentroGestion", cg, "Principal", True)
        Dim sc As New SolicitudCompraCabecera

        Dim cab As BusinessData = sc.ApplyBusinessRule("IDCentroGestion", cg, New BusinessData, New BusinessData)
        Assert.AreEqual(principal, cab("IDAlmacen"))

        cab = sc.ApplyBusinessRule("IDCentroGestion", DBNull.Value, cab, New BusinessData)
        Assert.IsTrue(IsDBNull(cab("IDAlmacen")), "no centre, no warehouse")
    End Sub

    <Test()> Public Sub CerrarUnaSolicitudCierraTodasSusLineas()
        Dim sol As String = Solicitud(Articulo(UD, Alm), Articulo(UD, Alm))

        Tarea(GetType(SolicitudCompraLinea), "CerrarSolicitud", sol)

        For Each l As DataRow In LineasSolicitud(sol).Rows
            Assert.AreEqual(enumscEstado.Cerrada, CType(l("Estado"), enumscEstado))
        Next
    End Sub

    <Test()> Public Sub DenegarNoTramitaLaCantidadMarcadaYOtroEstadoSi()
        Dim sol As String = Solicitud(Articulo(UD, Alm), Articulo(UD, Alm))
        Dim dt As DataTable = LineasSolicitud(sol)
        dt.Columns.Add("CantidadMarca1", GetType(Double))
        Dim denegada As DataRow = dt.Rows(0), pedida As DataRow = dt.Rows(1)
        denegada("CantidadMarca1") = 4
        pedida("CantidadMarca1") = 4
        Dim idDenegada As Integer = denegada("IDLineaSolicitud"), idPedida As Integer = pedida("IDLineaSolicitud")

        Dim d As New SolicitudCompraLinea.DataSolicitud
        d.dt = dt.Clone()
        d.dt.ImportRow(denegada)
        d.Estado = enumscEstado.scDenegada
        Tarea(GetType(SolicitudCompraLinea), "ActualizarSolicitudCompraLinea", d)
        d.dt = dt.Clone()
        d.dt.ImportRow(pedida)
        d.Estado = enumscEstado.scPedido
        Tarea(GetType(SolicitudCompraLinea), "ActualizarSolicitudCompraLinea", d)

        Dim l As DataRow = New SolicitudCompraLinea().SelOnPrimaryKey(idDenegada).Rows(0)
        Assert.AreEqual(enumscEstado.scDenegada, CType(l("Estado"), enumscEstado))
        Assert.AreEqual(0, l("QTramitada"))
        Assert.AreEqual(Today, l("FechaEstado"))
        l = New SolicitudCompraLinea().SelOnPrimaryKey(idPedida).Rows(0)
        Assert.AreEqual(enumscEstado.scPedido, CType(l("Estado"), enumscEstado))
        Assert.AreEqual(4, l("QTramitada"))
    End Sub

    <Test()> Public Sub LasLineasSinProveedorTomanElPredeterminadoDelArticuloYSuTarifa()
        Dim prv As String = Proveedor()
        Dim conProveedor As String = Articulo(UD, Alm), sinProveedor As String = Articulo(UD, Alm)
        Suministra(conProveedor, prv, 3.25, True)
        Dim sol As String = Solicitud(conProveedor)

        Dim ok As Boolean = Tarea(GetType(SolicitudCompraLinea), "AsignacionDeProveedor", LineasSolicitud(sol))

        Assert.IsTrue(ok)
        Dim l As DataRow = LineasSolicitud(sol).Rows(0)
        Assert.AreEqual(prv, l("IDProveedor"))
        Assert.AreEqual(3.25, l("Precio"), "the supplier's tariff")

        sol = Solicitud(sinProveedor)
        ok = Tarea(GetType(SolicitudCompraLinea), "AsignacionDeProveedor", LineasSolicitud(sol))
        Assert.IsFalse(ok, "an article with no default supplier")
        Assert.IsTrue(IsDBNull(LineasSolicitud(sol).Rows(0)("IDProveedor")))
    End Sub

End Class
