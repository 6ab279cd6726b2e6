' Supplier offers (068 OfertaCabecera/Linea): asked for from request lines (PrcCrearOfertaSolicitud,
' screen 057), one offer per line, with its supplier lines and specifications, the request line
' processed; then sent, confirmed and awarded line by line (screen 211) with the offer's state
' following; priced by the line rules; changed, copied and deleted with the request kept in step.
<TestFixture()> Public Class OfertasTests

    Private UD As String
    Private Alm As String
    Private ContadorSolicitud As String
    Private ContadorOferta As String
    Private Operario As String

    <OneTimeSetUp()> Public Sub Abrir()
        TestSession.Open()
        MonedaInterna()
        UD = Unidad()
        Alm = Almacen("CG1")
        ContadorSolicitud = Contador(GetType(SolicitudCompraCabecera).Name)
        ContadorOferta = Contador(GetType(OfertaCabecera).Name, True)
        Operario = NuevoCodigo("O").Substring(0, 8)
        Insertar(New Cyrinex.Expertis.Business.General.Operario(), "IDOperario", Operario, "DescOperario", "Operario " & Operario)
        Parametro("FORMAENVIO", "AGE")
        Parametro("CONDENVIO", "CE1")
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        TestSession.Close()
    End Sub

    ''' <summary>A request (made by the planning) of one line of the article, for 10 at the price, asked of the supplier if any; its line.</summary>
    Private Function LineaSolicitud(ByVal articulo As String, ByVal proveedor As String, ByVal precio As Double) As DataRow
        Dim dt As DataTable = Planificacion()
        dt.Rows.Add(articulo, "Artículo " & articulo, UD, If(proveedor, DBNull.Value), Today.AddDays(20), Today.AddDays(5), 10, precio)
        Dim log As LogProcess = Ejecutar(GetType(PrcCrearSolicitudCompraPlanif), New DataPrcCrearSolicitudCompraPlanif(dt, ContadorSolicitud, Operario, "CG1"))
        Return LineasSolicitud(log.CreatedElements(0).NElement).Rows(0)
    End Function

    ''' <summary>Asks for offers of the request lines for the quantities marked, as the requests screen does.</summary>
    Private Function PedirOfertas(ByVal ParamArray marcas() As Object) As LogProcess
        Dim sols As New List(Of DataSolicitud)
        For i As Integer = 0 To marcas.Length - 1 Step 2
            Dim l As DataRow = marcas(i)
            sols.Add(New DataSolicitud(l("IDLineaSolicitud"), marcas(i + 1), l("IDArticulo"), l("IDUdCompra")))
        Next
        Return Ejecutar(GetType(PrcCrearOfertaSolicitud), New DataPrcCreacionOfertaCompraSolicitud(sols.ToArray(), ContadorOferta))
    End Function

    Private Function Oferta(ByVal id As String) As DataRow
        Return New OfertaCabecera().SelOnPrimaryKey(id).Rows(0)
    End Function

    <Test()> Public Sub UnaLineaDeSolicitudDaUnaOfertaAlProveedorDeLaLineaYQuedaTramitada()
        Dim prv As String = Proveedor()
        Dim a As String = Articulo(UD, Alm)
        Insertar(New Plantilla(), "IDPlantilla", NuevoID(), "IDArticulo", a, "Descripcion", "Color")
        Dim ls As DataRow = LineaSolicitud(a, prv, 2.5)

        Dim log As LogProcess = PedirOfertas(ls, 8)

        Assert.AreEqual(0, log.Errors.Length)
        Assert.AreEqual(1, log.CreatedElements.Length)
        Dim id As String = log.CreatedElements(0).NElement
        Dim cab As DataRow = Oferta(id)
        Assert.AreEqual(a, cab("IDArticulo"))
        Assert.AreEqual(8, cab("QOferta"), "the quantity marked")
        Assert.AreEqual(ls("IDLineaSolicitud"), cab("IDLineaSolicitud"))
        Assert.AreEqual(ls("IDSolicitud"), cab("AgrupadorOferta"), "offers of one request go together")
        Assert.AreEqual(enumofOrigen.Solicitudes, CType(cab("IDOrigenOferta"), enumofOrigen))
        Assert.AreEqual(enumOfertaCabecera.Pendiente, CType(cab("Estado"), enumOfertaCabecera))
        Assert.AreEqual(Operario, cab("IDOperario"), "the request's operator")
        Assert.AreEqual("CG1", cab("IDCentroGestion"))
        Assert.AreEqual("AGE", cab("IDFormaEnvio"), "the economic defaults")

        Dim lineas As DataTable = LineasOferta(id)
        Assert.AreEqual(1, lineas.Rows.Count, "the request line's supplier only")
        Dim l As DataRow = lineas.Rows(0)
        Assert.AreEqual(prv, l("IDProveedor"))
        Assert.AreEqual(8, l("QCompra"))
        Assert.AreEqual(2.5, l("PrecioOfertado"), "the request line's price")
        Assert.AreEqual(20, l("Importe"))
        Assert.AreEqual("FP" & prv.Substring(1, 4), l("IDFormaPago"), "the supplier's terms")
        Assert.IsFalse(l("Enviado"))

        Dim esp As DataTable = New OfertaEspecificacion().Filter(New StringFilterItem("IDOferta", id))
        Assert.AreEqual(1, esp.Rows.Count, "the request line's specifications")
        Assert.AreEqual("Color", esp.Rows(0)("DescEspecificacion"))

        Dim lsd As DataRow = New SolicitudCompraLinea().SelOnPrimaryKey(ls("IDLineaSolicitud")).Rows(0)
        Assert.AreEqual(8, lsd("QTramitada"))
        Assert.AreEqual(enumscEstado.Tramitada, CType(lsd("Estado"), enumscEstado))
        Dim generadas As DataTable = Tarea(GetType(SolicitudCompraCabecera), "ObtenerOfertasGeneradas", ls("IDSolicitud"))
        Assert.AreEqual(id, generadas.Rows(0)("IDOferta"))
    End Sub

    <Test()> Public Sub LasOfertasDeProyectoConOperarioYCentroConservanElContadorDado()
        Dim services As New ServiceProvider
        Dim data As New DataPrcCreacionOfertaCompraProy(New DataProy() {}, ContadorOferta, Operario, "CG1")

        ProcessServer.ExecuteTask(Of DataPrcCreacionOfertaCompraProy)(AddressOf PrcCrearOfertaProy.DatosIniciales, data, services)

        Assert.AreEqual(ContadorOferta, services.GetService(Of Cyrinex.Expertis.Business.General.ProcessInfo)().IDContador)
    End Sub

    <Test()> Public Sub SinProveedorEnLaSolicitudLaOfertaSePideATodosLosProveedoresDelArticulo()
        Dim p1 As String = Proveedor(), p2 As String = Proveedor()
        Dim a As String = Articulo(UD, Alm)
        Suministra(a, p1, 3)
        Suministra(a, p2, 4)

        Dim id As String = PedirOfertas(LineaSolicitud(a, Nothing, 0), 10).CreatedElements(0).NElement

        Dim lineas As DataTable = LineasOferta(id)
        CollectionAssert.AreEquivalent(New String() {p1, p2}, lineas.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("IDProveedor"))).ToArray())
        For Each l As DataRow In lineas.Rows
            Assert.AreEqual("R-" & l("IDProveedor"), l("IDRefProv"))
            Assert.AreEqual(10, l("QCompra"))
            Assert.AreEqual(0, l("PrecioOfertado"), "to be asked")
            Assert.IsFalse(l("Enviado"))
        Next
    End Sub

    <Test()> Public Sub LasLineasSeEnvianConfirmanYAdjudicanYElEstadoDeLaOfertaLasSigue()
        Dim p1 As String = Proveedor(), p2 As String = Proveedor()
        Dim a As String = Articulo(UD, Alm)
        Suministra(a, p1, 3)
        Suministra(a, p2, 4)
        Dim id As String = PedirOfertas(LineaSolicitud(a, Nothing, 0), 10).CreatedElements(0).NElement
        Dim lineas As DataTable = LineasOferta(id)
        Dim l1 As Integer = lineas.Select("IDProveedor = '" & p1 & "'")(0)("IDLineaOferta")
        Dim l2 As Integer = lineas.Select("IDProveedor = '" & p2 & "'")(0)("IDLineaOferta")

        Dim ol As New OfertaLinea
        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() ol.ApplyBusinessRule("Adjudicado", True, LineasOferta(id).Rows(0), New BusinessData(Oferta(id))))
        StringAssert.Contains("Debe marcar antes la línea como enviada y confirmada.", Mensaje(ex))

        Tarea(GetType(OfertaLinea), "EnviarOfertas", LineasOferta(id))
        Tarea(GetType(OfertaLinea), "ConfirmarOfertas", New Integer() {l1})

        Dim c1 As DataRow = New OfertaLinea().SelOnPrimaryKey(l1).Rows(0)
        Assert.IsTrue(c1("Enviado"))
        Assert.IsTrue(c1("Confirmado"))
        Assert.AreEqual(Today, c1("FechaConf"))
        Assert.AreEqual("FP" & p1.Substring(1, 4), c1("IDFormaPago"))
        Assert.AreEqual("AGE", c1("IDFormaEnvio"))
        Dim doc As New DocumentoOferta(New Object() {id})
        ProcessServer.ExecuteTask(Of DocumentoOferta)(AddressOf ProcesoOfertaCompra.TratarEstadoOferta, doc, New ServiceProvider)
        Assert.AreEqual(enumOfertaCabecera.Pendiente, CType(doc.HeaderRow("Estado"), enumOfertaCabecera), "a line still unconfirmed")

        Tarea(GetType(OfertaLinea), "ConfirmarOfertas", New Integer() {l2})
        doc = New DocumentoOferta(New Object() {id})
        ProcessServer.ExecuteTask(Of DocumentoOferta)(AddressOf ProcesoOfertaCompra.TratarEstadoOferta, doc, New ServiceProvider)
        Assert.AreEqual(enumOfertaCabecera.Confirmada, CType(doc.HeaderRow("Estado"), enumOfertaCabecera), "every line sent and confirmed")

        Tarea(GetType(OfertaLinea), "AdjudicarOfertas", New Integer() {l2})

        Assert.IsTrue(New OfertaLinea().SelOnPrimaryKey(l2).Rows(0)("Adjudicado"))
        Assert.IsFalse(New OfertaLinea().SelOnPrimaryKey(l1).Rows(0)("Adjudicado"))
        Assert.AreEqual(enumOfertaCabecera.Adjudicada, CType(Oferta(id)("Estado"), enumOfertaCabecera))
        Dim adjudicada As DataTable = Tarea(GetType(OfertaCabecera), "GetLineaOfertaAdjudicada", id)
        Assert.AreEqual(1, adjudicada.Rows.Count)
        Assert.AreEqual(p2, adjudicada.Rows(0)("IDProveedor"))
    End Sub

    <Test()> Public Sub ElImporteDeUnaLineaAplicaLosDescuentosEnCascadaYUnPrecioEnUnaLineaEnviadaLaConfirma()
        Dim prv As String = Proveedor()
        Dim ctx As New BusinessData
        ctx("IDFormaPago") = "FPX"
        ctx("IDCondicionPago") = "CPX"
        ctx("IDDiaPago") = "DPX"
        ctx("IDFormaEnvio") = "FEX"
        ctx("IDCondicionEnvio") = "CEX"
        ctx("FechaEntrega") = Today.AddDays(7)
        Dim ol As New OfertaLinea
        Dim r As DataRow = ol.AddNewForm().Rows(0)
        r("IDProveedor") = prv
        r("QCompra") = 10
        r("Dto1") = 10
        r("Dto2") = 5

        ol.ApplyBusinessRule("PrecioOfertado", 100, r, ctx)
        Assert.AreEqual(855, r("Importe"), "1000 less 10%, then less 5%")
        Assert.IsFalse(r("Confirmado"), "not sent yet")

        r("Enviado") = True
        ol.ApplyBusinessRule("PrecioOfertado", 90, r, ctx)
        Assert.AreEqual(769.5, r("Importe"), 0.000001)
        Assert.IsTrue(r("Confirmado"), "a price on a sent line confirms it")
        Assert.AreEqual(Today, r("FechaConf"))
        Assert.AreEqual("FPX", r("IDFormaPago"), "the offer's terms")
        Assert.AreEqual("FEX", r("IDFormaEnvio"))
        Assert.AreEqual(Today.AddDays(7), r("FechaEntr"))
    End Sub

    <Test()> Public Sub CambiarLaCantidadDeUnaOfertaGuardadaMueveLaDeSusLineasYLaTramitadaDeLaSolicitud()
        Dim prv As String = Proveedor()
        Dim a As String = Articulo(UD, Alm)
        Dim ls As DataRow = LineaSolicitud(a, prv, 1)
        Dim id As String = PedirOfertas(ls, 8).CreatedElements(0).NElement

        Dim dt As DataTable = New OfertaCabecera().SelOnPrimaryKey(id)
        dt.Rows(0)("QOferta") = 6
        GuardarTabla(GetType(OfertaCabecera).Name, dt)

        Assert.AreEqual(6, Oferta(id)("QOferta"))
        Assert.AreEqual(6, LineasOferta(id).Rows(0)("QCompra"), "QOferta by the line's factor 1")
        Assert.AreEqual(6, New SolicitudCompraLinea().SelOnPrimaryKey(ls("IDLineaSolicitud")).Rows(0)("QTramitada"), "8 less the 2 taken off")
    End Sub

    <Test()> Public Sub BorrarUnaOfertaDevuelveSuCantidadALaSolicitudYUnaLineaEnviadaNoSeBorra()
        Dim prv As String = Proveedor()
        Dim a As String = Articulo(UD, Alm)
        Dim ls As DataRow = LineaSolicitud(a, prv, 1)
        Dim id As String = PedirOfertas(ls, 10).CreatedElements(0).NElement
        Tarea(GetType(OfertaLinea), "EnviarOfertas", LineasOferta(id))

        ' Through locals: Roslyn calls a method of a new object with "call", which Mono runs on the proxy, outside the context sink.
        Dim ol As New OfertaLinea, oc As New OfertaCabecera
        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() ol.Delete(LineasOferta(id)))
        StringAssert.Contains("La Oferta no se puede borrar.", Mensaje(ex))
        Assert.AreEqual(1, LineasOferta(id).Rows.Count)

        oc.Delete(oc.SelOnPrimaryKey(id))

        Assert.AreEqual(0, New OfertaCabecera().SelOnPrimaryKey(id).Rows.Count)
        Dim lsd As DataRow = New SolicitudCompraLinea().SelOnPrimaryKey(ls("IDLineaSolicitud")).Rows(0)
        Assert.AreEqual(0, lsd("QTramitada"))
        Assert.AreEqual(enumscEstado.scEstPendiente, CType(lsd("Estado"), enumscEstado), "pending again")
    End Sub

    <Test()> Public Sub DuplicarUnaOfertaLaCopiaConOtroNumeroYSusProveedoresPorPedir()
        Dim prv As String = Proveedor()
        Dim a As String = Articulo(UD, Alm)
        Dim id As String = PedirOfertas(LineaSolicitud(a, prv, 5), 4).CreatedElements(0).NElement
        Tarea(GetType(OfertaLinea), "EnviarOfertas", LineasOferta(id))

        Dim copia As DataTable = Tarea(GetType(OfertaCabecera), "DuplicarOferta", id)

        Dim nuevo As String = copia.Rows(0)("IDOferta")
        Assert.AreNotEqual(id, nuevo)
        Dim cab As DataRow = Oferta(nuevo)
        Assert.AreEqual(id, cab("AgrupadorOferta"), "grouped with its source")
        Assert.AreEqual(4, cab("QOferta"))
        Assert.IsTrue(IsDBNull(cab("IDLineaSolicitud")), "not tied to the request")
        Assert.AreEqual(enumofOrigen.Manual, CType(cab("IDOrigenOferta"), enumofOrigen))
        Assert.AreEqual(enumOfertaCabecera.Pendiente, CType(cab("Estado"), enumOfertaCabecera))
        Dim lineas As DataTable = LineasOferta(nuevo)
        Assert.AreEqual(1, lineas.Rows.Count)
        Assert.AreEqual(prv, lineas.Rows(0)("IDProveedor"))
        Assert.AreEqual(4, lineas.Rows(0)("QCompra"))
        Assert.AreEqual(0, lineas.Rows(0)("PrecioOfertado"))
        Assert.IsFalse(lineas.Rows(0)("Enviado"))
    End Sub

End Class
