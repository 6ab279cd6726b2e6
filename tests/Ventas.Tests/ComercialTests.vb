' Rules of the commercial offers (196) and the sale price search they share with the sales
' documents (077 ProcesoComercial): the price a customer is sold at (its own price and scales,
' its tariffs in order and in force, its family discounts), the VAT type, saving an offer (number,
' state, totals), an accepted offer updating its customer's prices, new versions, the line's
' amounts and margin, cost budgets and the opportunity that follows an offer.
<TestFixture()> Public Class ComercialTests

    Private mIva As String

    <OneTimeSetUp()> Public Sub Abrir()
        TestSession.Open()
        MonedaInterna()
        Parametro("TOFERTAPRE", "VENTA")
        Parametro("MARGBRUTO", "0")
        mIva = NuevoTipoIva(21)
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        TestSession.Close()
    End Sub

    Private Function Tarifa(ByVal articulo As String, ByVal cliente As String, ByVal cantidad As Double) As DataTarifaComercial
        Return CType(Tarea(GetType(ProcesoComercial), "TarifaComercial", _
                   New DataCalculoTarifaComercial(articulo, cliente, cantidad, Today)), DataTarifaComercial)
    End Function

    ''' <summary>Saves a new offer of the customer with the given article lines (article, quantity, price, cost amount); its id.</summary>
    Private Function Oferta(ByVal cliente As String, ByVal ParamArray lineas() As Object) As Integer
        Dim bo As New OfertaComercialCabecera
        Dim cab As DataTable = bo.AddNewForm()
        Dim id As Integer = cab.Rows(0)("IDOfertaComercial")
        cab.Rows(0)("IDCliente") = cliente
        cab.Rows(0)("IDCentroGestion") = "CG"
        cab.Rows(0)("DescOfertaComercial") = "Oferta de prueba"
        Dim det As DataTable = New OfertaComercialDetalle().AddNew()
        For i As Integer = 0 To lineas.Length - 1 Step 4
            Dim dr As DataRow = det.NewRow()
            dr("IDLineaOfertaDetalle") = NuevoID()
            dr("IDOfertaComercial") = id
            dr("IDArticulo") = lineas(i)
            dr("DescDetalle") = "Línea " & lineas(i)
            dr("IDUDVenta") = "UD"
            dr("UDValoracion") = 1
            dr("QEstimadaConsumo") = lineas(i + 1)
            dr("Precio") = lineas(i + 2)
            dr("ImpOfertaVenta") = lineas(i + 1) * lineas(i + 2)
            dr("ImpOfertaVentaA") = lineas(i + 1) * lineas(i + 2)
            dr("ImpCosteOferta") = lineas(i + 3)
            dr("Dto1") = 0
            dr("EstadoCliente") = 0
            dr("EstadoCompra") = 0
            dr("EstadoVenta") = 0
            det.Rows.Add(dr)
        Next
        Dim pkg As New UpdatePackage("OfertaComercialCabecera", cab)
        pkg.Add("OfertaComercialDetalle", det)
        bo.Update(pkg)
        Return id
    End Function

    Private Function Cabecera(ByVal id As Integer) As DataRow
        Return New OfertaComercialCabecera().SelOnPrimaryKey(id).Rows(0)
    End Function

    Private Function Detalles(ByVal id As Integer) As DataTable
        Return New OfertaComercialDetalle().Filter(New NumberFilterItem("IDOfertaComercial", id), "IDLineaOfertaDetalle")
    End Function

    Private Sub CambiarEstado(ByVal id As Integer, ByVal estado As enumEstadoOfertaComercial)
        Dim dt As DataTable = New OfertaComercialCabecera().SelOnPrimaryKey(id)
        dt.Rows(0)("IDEstadoOferta") = estado
        GuardarTabla(dt)
    End Sub

    <Test()> Public Sub ElPrecioDelClienteParaElArticuloTomaSuEscalaDeCantidad()
        Dim cliente As String = NuevoCliente(), articulo As String = NuevoArticulo()
        Insertar(New ArticuloCliente(), "IDArticulo", articulo, "IDCliente", cliente, "Precio", 10, "UdValoracion", 1, "Dto1", 2)
        Insertar(New ArticuloClienteLinea(), "IDArticulo", articulo, "IDCliente", cliente, "QDesde", 100, "Precio", 9, "Dto1", 3)
        Dim t As DataTarifaComercial = Tarifa(articulo, cliente, 50)
        Assert.AreEqual(10, t.Precio)
        Assert.AreEqual(2, t.Dto1)
        Assert.AreEqual(Moneda, t.IDMoneda)
        t = Tarifa(articulo, cliente, 150)
        Assert.AreEqual(9, t.Precio)
        Assert.AreEqual(3, t.Dto1)
    End Sub

    <Test()> Public Sub SinPrecioPropioSeTomaLaPrimeraTarifaDelClienteEnVigor()
        Dim cliente As String = NuevoCliente(), articulo As String = NuevoArticulo()
        Dim caducada As String = NuevoCodigo("T"), vigente As String = NuevoCodigo("T")
        Insertar(New Cyrinex.Expertis.Business.Negocio.Tarifa(), "IDTarifa", caducada, "DescTarifa", "Caducada", "FechaHasta", Today.AddDays(-1))
        Insertar(New Cyrinex.Expertis.Business.Negocio.Tarifa(), "IDTarifa", vigente, "DescTarifa", "Vigente", "IDMoneda", Moneda, "FechaDesde", Today.AddDays(-10))
        Insertar(New TarifaArticulo(), "IDTarifa", caducada, "IDArticulo", articulo, "Precio", 15, "UDValoracion", 1)
        Insertar(New TarifaArticulo(), "IDTarifa", vigente, "IDArticulo", articulo, "Precio", 20, "UDValoracion", 1, "Dto1", 5)
        Insertar(New ClienteTarifa(), "IDCliente", cliente, "IDTarifa", caducada, "Orden", 1)
        Insertar(New ClienteTarifa(), "IDCliente", cliente, "IDTarifa", vigente, "Orden", 2)
        Dim t As DataTarifaComercial = Tarifa(articulo, cliente, 1)
        Assert.AreEqual(20, t.Precio)
        Assert.AreEqual(vigente, t.IDTarifa)
        Assert.AreEqual(5, t.Dto1)
    End Sub

    <Test()> Public Sub ElDescuentoDelClientePorFamiliaSustituyeAlDeLaTarifa()
        Dim tipo As String = NuevoCodigo("TP"), familia As String = NuevoCodigo("F")
        Dim cliente As String = NuevoCliente(), articulo As String = NuevoArticulo("IDTipo", tipo, "IDFamilia", familia)
        Dim idTarifa As String = NuevoCodigo("T")
        Insertar(New Cyrinex.Expertis.Business.Negocio.Tarifa(), "IDTarifa", idTarifa, "DescTarifa", "General")
        Insertar(New TarifaArticulo(), "IDTarifa", idTarifa, "IDArticulo", articulo, "Precio", 50, "UDValoracion", 1, "Dto1", 5)
        Dim dtCli As DataTable = New Cliente().SelOnPrimaryKey(cliente)
        dtCli.Rows(0)("IDTarifa") = idTarifa
        GuardarTabla(dtCli)
        Insertar(New ClienteDescuentoFamilia(), "IDCliente", cliente, "IDTipo", tipo, "Dto1", 7)
        Insertar(New ClienteDescuentoFamilia(), "IDCliente", cliente, "IDTipo", tipo, "IDFamilia", familia, "Dto1", 12, "Dto2", 1)
        Dim t As DataTarifaComercial = Tarifa(articulo, cliente, 1)
        Assert.AreEqual(50, t.Precio, "the customer's own tariff")
        Assert.AreEqual(12, t.Dto1, "the family's row wins over the whole type's and the tariff's")
        Assert.AreEqual(1, t.Dto2)
    End Sub

    <Test()> Public Sub ElIvaDelClientePrevaleceSobreElDelArticulo()
        Dim ivaExento As String = NuevoTipoIva(0)
        Dim articulo As String = NuevoArticulo("IDTipoIva", mIva)
        Dim normal As String = NuevoCliente(), exento As String = NuevoCliente("IDTipoIva", ivaExento)
        Dim iva = Function(c As String) CType(Tarea(GetType(ProcesoComercial), "GetIva", _
                      New ProcesoComercial.DataIvaArticuloCliente(c, articulo, 0)), String)
        Assert.AreEqual(mIva, iva(normal))
        Assert.AreEqual(ivaExento, iva(exento))
        Assert.AreEqual(21, CType(Tarea(GetType(TipoIva), "GetFactorIva", mIva), Double))
    End Sub

    <Test()> Public Sub UnaOfertaNuevaTomaNumeroEstadoYLosTotalesDeSusLineas()
        Dim cliente As String = NuevoCliente(), a1 As String = NuevoArticulo(), a2 As String = NuevoArticulo()
        Dim id As Integer = Oferta(cliente, a1, 10, 12, 80, a2, 3, 10, 20)
        Dim cab As DataRow = Cabecera(id)
        StringAssert.StartsWith("OF", cab("NumOferta"))
        Assert.AreEqual(CInt(enumEstadoOfertaComercial.Prospecto), cab("IDEstadoOferta"))
        Assert.AreEqual(0, cab("RevOferta"))
        Assert.AreEqual(150, cab("ImpOfertaVenta"))
        Assert.AreEqual(100, cab("ImpCosteOferta"))
        Assert.AreEqual(50, cab("MargenOfertaTrabajo"), "margin on cost")
        Dim det As DataTable = Detalles(id)
        Assert.AreEqual(True, det.Rows(0)("ActualizarCliente"), "the offer type lets its article lines update the customer")
        Assert.AreEqual(True, det.Rows(0)("LanzarVenta"))
    End Sub

    <Test()> Public Sub UnaOfertaAceptadaActualizaLosPreciosDelClienteConSuIva()
        Dim cliente As String = NuevoCliente(), articulo As String = NuevoArticulo("IDTipoIva", mIva)
        Dim id As Integer = Oferta(cliente, articulo, 10, 100, 600)
        Dim linea As Integer = Detalles(id).Rows(0)("IDLineaOfertaDetalle")
        Insertar(New OfertaComercialDetallePrecio(), "IDLineaOfertaDetallePrecio", NuevoID(), "IDLineaOfertaDetalle", linea, "QDesde", 50, "Precio", 90, _
                 "MargenOfertaTrabajo", 0, "CosteUnitario", 60, "Dto1", 0, "Dto2", 0, "Dto3", 0)
        CambiarEstado(id, enumEstadoOfertaComercial.Enviada)

        Dim log As LogProcess = CType(Tarea(GetType(OfertaComercialCabecera), "ActualizarCliente", New Integer() {id}), LogProcess)
        Assert.AreEqual(0, log.Errors.Length)
        Assert.AreEqual(1, log.CreatedElements.Length)
        Dim ac As DataRow = New ArticuloCliente().SelOnPrimaryKey(articulo, cliente).Rows(0)
        Assert.AreEqual(100, ac("Precio"))
        Assert.AreEqual(121, ac("PVP"), 0.0001, "the price with the VAT of customer and article")
        Assert.AreEqual(CInt(enumocdEstadoCliente.Actualizado), Detalles(id).Rows(0)("EstadoCliente"))
        Assert.AreEqual(90, Tarifa(articulo, cliente, 60).Precio, "the offer's quantity scale is now the customer's")
        Assert.AreEqual(100, Tarifa(articulo, cliente, 10).Precio)
    End Sub

    <Test()> Public Sub UnaOfertaEnUnEstadoQueNoPermiteAccionesNoActualizaElCliente()
        Dim cliente As String = NuevoCliente(), articulo As String = NuevoArticulo()
        Dim id As Integer = Oferta(cliente, articulo, 1, 10, 5)
        Dim log As LogProcess = CType(Tarea(GetType(OfertaComercialCabecera), "ActualizarCliente", New Integer() {id}), LogProcess)
        Assert.AreEqual(1, log.Errors.Length)
        StringAssert.Contains("no permite lanzar esta acción", log.Errors(0).MessageError)
        Assert.AreEqual(0, New ArticuloCliente().SelOnPrimaryKey(articulo, cliente).Rows.Count)
    End Sub

    <Test()> Public Sub UnaNuevaVersionSigueElNumeroYDejaLaAnteriorComoRevisionEnviada()
        Dim cliente As String = NuevoCliente(), articulo As String = NuevoArticulo()
        Dim id As Integer = Oferta(cliente, articulo, 2, 10, 12)
        Dim nueva As DataTable = CType(Tarea(GetType(OfertaComercialCabecera), "NuevaVersion", id), DataTable)
        Dim idNueva As Integer = nueva.Rows(0)("IDOfertaComercial")
        Assert.AreNotEqual(id, idNueva)
        Assert.AreEqual(Cabecera(id)("NumOferta"), Cabecera(idNueva)("NumOferta"))
        Assert.AreEqual(1, Cabecera(idNueva)("RevOferta"))
        Assert.AreEqual(CInt(enumEstadoOfertaComercial.RevisionEnviada), Cabecera(id)("IDEstadoOferta"))
        Dim det As DataTable = Detalles(idNueva)
        Assert.AreEqual(1, det.Rows.Count)
        Assert.AreEqual(articulo, det.Rows(0)("IDArticulo"))
        Assert.AreEqual(CInt(enumocdEstadoCompraVenta.SinGestion), det.Rows(0)("EstadoVenta"))
    End Sub

    Private Function LineaEnMemoria() As BusinessData
        Dim fila As New BusinessData
        For Each campo As String In New String() {"Precio", "PrecioA", "PrecioB", "CosteUnitario", "CosteUnitarioA", "CosteUnitarioB", "ImpOfertaVenta", _
                                                  "ImpOfertaVentaA", "ImpOfertaVentaB", "ImpCosteOferta", "ImpCosteOfertaA", "ImpCosteOfertaB", _
                                                  "MargenOfertaTrabajo", "Dto1", "Dto2", "Dto3", "Dto", "DtoComp1", "DtoComp2", "DtoComp3", "CosteProveedor"}
            fila(campo) = 0.0
        Next
        fila("UDValoracion") = 1
        fila("QEstimadaConsumo") = 10.0
        Return fila
    End Function

    Private Function Contexto() As BusinessData
        Dim ctx As New BusinessData
        ctx("IDMoneda") = Moneda
        ctx("CambioA") = 1.0
        ctx("CambioB") = 1.0
        Return ctx
    End Function

    <Test()> Public Sub LosDescuentosDeLaLineaSeEncadenanYElMargenSaleDeLosImportes()
        Dim fila As BusinessData = LineaEnMemoria()
        fila("CosteUnitario") = 3.0
        fila("Dto1") = 10.0
        fila("Dto2") = 10.0
        Dim bo As New OfertaComercialDetalle
        bo.ApplyBusinessRule("Precio", 5.0, fila, Contexto())
        Assert.AreEqual(40.5, fila("ImpOfertaVenta"), 0.0001, "10 x 5 less 10%, less 10% of the rest")
        Assert.AreEqual(30, fila("ImpCosteOferta"), 0.0001)
        Assert.AreEqual(35, fila("MargenOfertaTrabajo"), 0.0001)
        Assert.AreEqual(40.5, fila("ImpOfertaVentaA"), 0.0001)
    End Sub

    <Test()> Public Sub UnMargenNuevoDaElImporteYElPrecioDeVenta()
        Dim fila As BusinessData = LineaEnMemoria()
        fila("ImpCosteOferta") = 80.0
        fila("Dto1") = 20.0
        Dim bo As New OfertaComercialDetalle
        bo.ApplyBusinessRule("MargenOfertaTrabajo", 25.0, fila, Contexto())
        Assert.AreEqual(100, fila("ImpOfertaVenta"), 0.0001)
        Assert.AreEqual(12.5, fila("Precio"), 0.0001, "10 units at 12.5 less 20% give 100")
        Assert.AreEqual(25, fila("MargenOfertaTrabajo"))
    End Sub

    <Test()> Public Sub SinPrecioElPrecioSaleDelCosteYElMargenDeLaLinea()
        Dim fila As BusinessData = LineaEnMemoria()
        fila("MargenOfertaTrabajo") = 25.0
        Dim bo As New OfertaComercialDetalle
        bo.ApplyBusinessRule("CosteUnitario", 8.0, fila, Contexto())
        Assert.AreEqual(10, fila("Precio"), 0.0001, "the unit cost 8 with 25% on cost")
        Assert.AreEqual(100, fila("ImpOfertaVenta"), 0.0001, "10 units at 10")
        Assert.AreEqual(80, fila("ImpCosteOferta"), 0.0001)
    End Sub

    <Test()> Public Sub ElPresupuestoDeCosteRecalculaSuPrecioConSusMargenes()
        Dim fila As New BusinessData
        For Each campo As String In New String() {"CosteMatStdA", "CosteOpeStdA", "CosteExtStdA", "CosteVarStdA", "PorcentajeMat", "PorcentajeOpe", _
                                                  "PorcentajeExt", "PorcentajeVar", "CosteStdA", "PVPA", "PorcentajeBeneficio"}
            fila(campo) = 0.0
        Next
        fila("CosteMatStdA") = 100.0
        fila("PorcentajeMat") = 10.0
        Dim bo As New PresupuestoCosteEstandar
        bo.ApplyBusinessRule("CosteOpeStdA", 50.0, fila, New BusinessData)
        Assert.AreEqual(150, fila("CosteStdA"))
        Assert.AreEqual(160, fila("PVPA"), 0.0001, "110 of material with its 10% and 50 of operations")
        bo.ApplyBusinessRule("PorcentajeBeneficio", 20.0, fila, New BusinessData)
        Assert.AreEqual(180, fila("PVPA"), 0.0001)
    End Sub

    <Test()> Public Sub LaOportunidadSigueElEstadoYElImporteDeSuOferta()
        Dim empresa As String = NuevoCodigo("E")
        Insertar(New Empresa(), "IDEmpresa", empresa, "DescEmpresa", "Empresa " & empresa, "IDPais", "ES", "TipoDocIdentidad", CInt(enumTipoDocIdent.NIF))
        Dim cliente As String = NuevoCliente(), articulo As String = NuevoArticulo()
        Dim id As Integer = Oferta(cliente, articulo, 1, 10, 5)
        Dim dt As DataTable = New OfertaComercialCabecera().SelOnPrimaryKey(id)
        dt.Rows(0)("IDEmpresa") = empresa
        GuardarTabla(dt)
        Insertar(New EmpresaOportunidad(), "IDOportunidad", NuevoID(), "IDEmpresa", empresa, "IDOperario", "OP1", "IDEstadoVenta", "PROSP", _
                 "FechaEstadoVenta", Today.AddDays(-3), "IDOfertaComercial", id)

        Dim bo As New OfertaComercialCabecera
        Dim cab As DataTable = bo.SelOnPrimaryKey(id)
        cab.Rows(0)("IDEstadoOferta") = CInt(enumEstadoOfertaComercial.Enviada)
        Dim det As DataTable = Detalles(id)
        det.Rows(0)("ImpOfertaVenta") = 20
        det.Rows(0)("ImpOfertaVentaA") = 20
        Dim pkg As New UpdatePackage("OfertaComercialCabecera", cab)
        pkg.Add("OfertaComercialDetalle", det)
        bo.Update(pkg)

        Dim op As DataRow = New EmpresaOportunidad().Filter(New NumberFilterItem("IDOfertaComercial", id)).Rows(0)
        Assert.AreEqual("OFER", op("IDEstadoVenta"), "the sales state the offer's new state names")
        Assert.AreEqual(Today, op("FechaEstadoVenta"))
        Assert.AreEqual(20, op("Importe"), "the offer's new total in A, summed from its lines")
    End Sub

End Class
