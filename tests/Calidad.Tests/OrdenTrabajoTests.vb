' A maintenance work order (075 MntoOT) with its labour, materials, contractors and expenses: a new
' order as its screen fills and saves it (number from its counter, defaults, lines linked, start
' date from its lines), the rules of its header (cost of the asset stopped, billing needs a
' customer, a closing state dates the closing), the amounts of its control lines (time from the
' hours in any unit, labour priced by category and hour type, materials with discounts, contracts,
' expenses, sale price and margin), the orders' costs by period, and the stock its materials move.
<TestFixture()> Public Class OrdenTrabajoTests

    Private Almacen As String

    <OneTimeSetUp()> Public Sub Abrir()
        TestSession.Open()
        MonedaInterna()
        Almacen = Datos.Almacen()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        TestSession.Close()
    End Sub

    <Test()> Public Sub UnaOrdenNuevaTomaSuNumeroYSusValoresYSusLineasLaFechaDeInicio()
        Dim activo As String = Datos.Activo(80)
        Dim ot As DataTable = NuevaOT(activo)
        Dim cab As DataRow = ot.Rows(0)
        Dim idot As Integer = cab("IDOT")
        Assert.AreEqual("SO", cab("IDEstadoOT"), "the state of a new order (ESTADOOT)")
        Assert.AreEqual(2, cab("IDPrioridad"), "its priority (PRIORIDOT)")
        Assert.AreEqual(Moneda, cab("IDMoneda"))
        Assert.AreEqual(Today, cab("FechaSolicitud"))

        Dim mod1 As BusinessData = LineaControl(idot, enumOTTipoLineasControl.MOD, "Fecha", Today.AddDays(-2), "FechaFin", Today.AddDays(-2), _
                                                "UDTiempo", enumorTiempo.Horas, "TasaModA", 30, "TiempoOperario", 2)
        mod1("IDOficio") = "MEC"
        Dim gasto As BusinessData = LineaControl(idot, enumOTTipoLineasControl.Gasto, "Fecha", Today.AddDays(-5), "IDGasto", Nothing, "TasaOtrosA", 12)
        gasto("IDGasto") = "DIETA"
        GuardarOT(ot, TablaControl(mod1, gasto))

        Dim guardada As DataRow = Orden(idot)
        StringAssert.StartsWith("OT", CStr(guardada("NROT")), "numbered by the orders' counter")
        Assert.AreEqual(Today.AddDays(-5), guardada("FechaInicio"), "the earliest date of its control lines")
        Dim lineas As DataTable = LineasControl(idot)
        Assert.AreEqual(2, lineas.Rows.Count)
        Assert.AreEqual(60, lineas.Select("Tipo = 0")(0)("ImporteA"), "2 hours at 30")
        Assert.AreEqual(12, lineas.Select("Tipo = 3")(0)("ImporteA"))
    End Sub

    <Test()> Public Sub LaParadaDelActivoSeValoraAlCambioDeLaOrden()
        Dim activo As String = Datos.Activo(100)
        Dim bo As New MntoOT
        Dim cab As BusinessData = New BusinessData(NuevaOT(activo).Rows(0))
        cab = bo.ApplyBusinessRule("IDActivo", activo, cab, New BusinessData)
        Assert.AreEqual(100, cab("CosteParada"), "the asset's cost of an hour stopped")
        cab("CambioA") = 1.16667
        cab = bo.ApplyBusinessRule("CosteParada", 100, cab, New BusinessData)
        Assert.AreEqual(116.67, cab("CosteParadaA"), "at the order's rate, rounded to A's decimals")
    End Sub

    <Test()> Public Sub UnaOrdenFacturableNecesitaCliente()
        Dim bo As New MntoOT
        Dim cab As BusinessData = New BusinessData(NuevaOT(Datos.Activo(0)).Rows(0))
        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() bo.ApplyBusinessRule("Facturable", True, cab, New BusinessData))
        StringAssert.Contains("Debe rellenar el Cliente", Mensaje(ex))
        ex = Assert.Catch(Of Exception)(Sub() GuardarOT(NuevaOT(Datos.Activo(0), "Facturable", True)))
        StringAssert.Contains("Debe rellenar el Cliente", Mensaje(ex))
    End Sub

    <Test()> Public Sub UnEstadoDeCierreFechaElCierreYOtroLoQuita()
        Dim bo As New MntoOT
        Dim cab As BusinessData = New BusinessData(NuevaOT(Datos.Activo(0)).Rows(0))
        cab = bo.ApplyBusinessRule("IDEstadoOT", "CE", cab, New BusinessData)
        Assert.AreEqual(Today, cab("FechaCierre"))
        cab = bo.ApplyBusinessRule("IDEstadoOT", "EC", cab, New BusinessData)
        Assert.IsTrue(IsDBNull(cab("FechaCierre")) OrElse cab("FechaCierre") Is Nothing)
    End Sub

    <Test()> Public Sub ElTiempoDeManoDeObraSaleDeLasHorasYSeValoraPorHora()
        Dim l As BusinessData = LineaControl(0, enumOTTipoLineasControl.MOD, "Fecha", Today, "FechaFin", Today, "UDTiempo", enumorTiempo.Horas, _
                                             "TasaModA", 30, "HoraInicio", Today.AddHours(8), "HoraFin", Today.AddHours(12.5))
        Assert.AreEqual(4.5, l("TiempoOperario"))
        Assert.AreEqual(135, l("ImporteA"), "4.5 h at 30")
    End Sub

    <Test()> Public Sub EnMinutosElTiempoCambiaDeUnidadPeroNoElImporte()
        Dim l As BusinessData = LineaControl(0, enumOTTipoLineasControl.MOD, "Fecha", Today, "FechaFin", Today, "UDTiempo", enumorTiempo.Minutos, _
                                             "TasaModA", 30, "HoraInicio", Today.AddHours(8), "HoraFin", Today.AddHours(12.5))
        Assert.AreEqual(270, l("TiempoOperario"))
        Assert.AreEqual(135, l("ImporteA"), 0.000001, "the rate stays an hourly one")
    End Sub

    <Test()> Public Sub UnTurnoDeNocheCuentaLasHorasHastaElDiaSiguiente()
        Dim l As BusinessData = LineaControl(0, enumOTTipoLineasControl.MOD, "Fecha", Today, "FechaFin", Today.AddDays(1), "UDTiempo", enumorTiempo.Horas, _
                                             "TasaModA", 20, "HoraInicio", Today.AddHours(22), "HoraFin", Today.AddHours(6))
        Assert.AreEqual(8, l("TiempoOperario"), "22:00 to 06:00 of the next day")
        Assert.AreEqual(160, l("ImporteA"))
    End Sub

    <Test()> Public Sub UnaHoraDeFinAnteriorALaDeInicioSeRechaza()
        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() LineaControl(0, enumOTTipoLineasControl.MOD, "Fecha", Today, "FechaFin", Today, _
                                                                              "UDTiempo", enumorTiempo.Horas, "HoraInicio", Today.AddHours(12), "HoraFin", Today.AddHours(9)))
        StringAssert.Contains("La Hora de Fin introducida es menor que la hora de Inicio.", Mensaje(ex))
    End Sub

    <Test()> Public Sub LaManoDeObraSeValoraALaTarifaDeSuCategoriaYTipoDeHora()
        Dim oficio As String = NuevoCodigo("F")
        Insertar(New Oficio(), "IDOficio", oficio, "DescOficio", "Oficio " & oficio)
        Dim cat As String = Categoria("N", New Date(2000, 1, 1), 25, 40)
        PrecioHora(cat, "N", Today.AddDays(-10), 28, 45)
        Dim operario As String = Datos.Operario(oficio, cat)
        Dim l As BusinessData = LineaControl(0, enumOTTipoLineasControl.MOD, "Fecha", Today.AddDays(-20), "FechaFin", Today.AddDays(-20), _
                                             "UDTiempo", enumorTiempo.Horas, "TiempoOperario", 3, "IDHora", "N", "IDOperario", operario)
        Assert.AreEqual(oficio, l("IDOficio"), "the operator's trade")
        Assert.AreEqual(cat, l("IDCategoria"), "and category")
        Assert.AreEqual(25, l("TasaModA"), "the price in force at the line's date")
        Assert.AreEqual(75, l("ImporteA"))
        l = New MntoOTControlLinea().ApplyBusinessRule("Fecha", Today, l, New BusinessData)
        Assert.AreEqual(28, l("TasaModA"), "a later date takes the later price")
    End Sub

    <Test()> Public Sub ElMaterialSeValoraPorUnidadDeValoracionConDescuentosEnCascada()
        Dim l As BusinessData = LineaControl(0, enumOTTipoLineasControl.Material, "QConsumida", 10, "PrecioMatA", 50, "UDValoracion", 100, _
                                             "Dto1", 10, "Dto2", 5)
        Assert.AreEqual(4.275, l("ImporteA"), 0.0000001, "10 x 50/100 less 10% then 5%")
    End Sub

    <Test()> Public Sub UnaContrataSumaSuTiempoSusMaterialesYSusOtrosCostes()
        Dim l As BusinessData = LineaControl(0, enumOTTipoLineasControl.Contrata, "IDContrata", Contratista(), "UDTiempo", enumorTiempo.Horas, "TiempoOperario", 4, _
                                             "TasaModA", 30, "PrecioMatA", 50, "TasaOtrosA", 10)
        Assert.AreEqual(180, l("ImporteA"), "4 h at 30 + 50 + 10")
    End Sub

    <Test()> Public Sub UnGastoValeSuImporte()
        Dim l As BusinessData = LineaControl(0, enumOTTipoLineasControl.Gasto, "TasaOtrosA", 37.5)
        Assert.AreEqual(37.5, l("ImporteA"))
    End Sub

    <Test()> Public Sub LaCantidadDeUnaLineaPrevistaDeManoDeObraValoraLaLinea()
        Dim bo As New MntoOTPrevLinea
        Dim l As New BusinessData(NuevaFila(bo, New Object() {"Tipo", enumOTTipoLineasPrev.ManoObra}).Rows(0))
        For Each cambio As Object() In New Object()() {New Object() {"UDTiempo", enumorTiempo.Horas}, New Object() {"TasaPrevModA", 30}, _
                                                        New Object() {"TiempoOperario", 2}, New Object() {"QPrev", 3}}
            l = bo.ApplyBusinessRule(CStr(cambio(0)), cambio(1), l, New BusinessData)
        Next
        Assert.AreEqual(180, l("ImporteA"), "3 operators, 2 h at 30")
    End Sub

    <Test()> Public Sub ElPrecioDeVentaSaleDelCosteYElMargen()
        Dim l As BusinessData = LineaControl(0, enumOTTipoLineasControl.MOD, "UDTiempo", enumorTiempo.Horas, "TasaModA", 40, "TiempoOperario", 3, "Margen", 25)
        Assert.AreEqual(50, l("PrecioVentaA"), "40 raised 25%")
        Assert.AreEqual(150, l("ImporteVentaA"), "for its 3 hours")
    End Sub

    <Test()> Public Sub UnPrecioDeVentaTecleadoDaElMargen()
        Dim l As BusinessData = LineaControl(0, enumOTTipoLineasControl.Material, "QConsumida", 2, "PrecioMatA", 100, "UDValoracion", 1, _
                                             "PrecioVentaA", 120)
        Assert.AreEqual(20, l("Margen"), 0.0000001, "120 over a cost of 100")
        Assert.AreEqual(240, l("ImporteVentaA"))
    End Sub

    <Test()> Public Sub UnaLineaFacturadaNoSeBorra()
        Dim ot As DataTable = NuevaOT(Datos.Activo(0))
        Dim idot As Integer = ot.Rows(0)("IDOT")
        Dim l As BusinessData = LineaControl(idot, enumOTTipoLineasControl.Gasto, "Fecha", Today, "TasaOtrosA", 5)
        l("IDGasto") = "DIETA"
        l("Facturado") = True
        GuardarOT(ot, TablaControl(l))
        Dim lineas As DataTable = LineasControl(idot)
        lineas.Rows(0).Delete()
        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() GuardarTabla(GetType(MntoOTControlLinea).Name, lineas))
        StringAssert.Contains("No se puede borrar el registro de Gastos, está facturado.", Mensaje(ex))
        Assert.AreEqual(1, LineasControl(idot).Rows.Count)
    End Sub

    <Test()> Public Sub LosCostesDelPeriodoSumanLasLineasPorTipoYLaParada()
        Dim activo As String = Datos.Activo(0)
        Dim ot As DataTable = NuevaOT(activo, "CosteParada", 50, "CosteParadaA", 50)
        Dim idot As Integer = ot.Rows(0)("IDOT")
        Dim mod1 As BusinessData = LineaControl(idot, enumOTTipoLineasControl.MOD, "Fecha", Today, "UDTiempo", enumorTiempo.Horas, "TasaModA", 30, "TiempoOperario", 2)
        mod1("IDOficio") = "MEC"
        Dim mat As BusinessData = LineaControl(idot, enumOTTipoLineasControl.Material, "Fecha", Today, "QConsumida", 4, "PrecioMatA", 10, "UDValoracion", 1)
        mat("IDArticulo") = "X"
        Dim con As BusinessData = LineaControl(idot, enumOTTipoLineasControl.Contrata, "Fecha", Today, "IDContrata", Contratista(), "TasaOtrosA", 100)
        Dim gas As BusinessData = LineaControl(idot, enumOTTipoLineasControl.Gasto, "Fecha", Today, "TasaOtrosA", 7)
        gas("IDGasto") = "X"
        Dim prev As DataTable = New MntoOTPrevLinea().AddNew()
        AñadirFila(prev, "IDMntoOTPrev", NuevoID(), "IDOT", idot, "Tipo", enumOTTipoLineasPrev.ManoObra, "IDOficio", "MEC", "TiempoParada", 1.5)
        GuardarOT(ot, TablaControl(mod1, mat, con, gas), prev)

        Dim consulta As New MntoOT.DatosConsultaGastosPeriodoAgrupada
        consulta.IDOT = -1 : consulta.Tipo = -1 : consulta.IDActivo = activo
        For Each campo As String In New String() {"IDEstadoOT", "IDTipoOT", "IDActivoComp", "IDCentroCoste", "IDClaseActivo", "IDZona", "IDRutaOT", "IDContador", _
                                                  "FControlDesde", "FControlHasta", "IDPreventivo", "FSolicitudDesde", "FSolicitudHasta", "FPlanifDesde", _
                                                  "FPlanifHasta", "FCierreDesde", "FCierreHasta"}
            GetType(MntoOT.DatosConsultaGastosPeriodoAgrupada).GetField(campo).SetValue(consulta, String.Empty)
        Next
        Dim dt As DataTable = Tarea(GetType(MntoOT), "ConsultaGastosPeriodoAgrupada", consulta)
        Assert.AreEqual(1, dt.Rows.Count)
        Dim r As DataRow = dt.Rows(0)
        Assert.AreEqual(60, r("ManoObra"))
        Assert.AreEqual(40, r("Material"))
        Assert.AreEqual(100, r("Contrata"))
        Assert.AreEqual(7, r("Otros"))
        Assert.AreEqual(75, r("Parada"), "1.5 h stopped at 50")
        Assert.AreEqual(282, r("Total"))

        consulta.FControlDesde = Today.AddDays(1).ToString("yyyyMMdd")
        r = CType(Tarea(GetType(MntoOT), "ConsultaGastosPeriodoAgrupada", consulta), DataTable).Rows(0)
        Assert.AreEqual(0, r("ManoObra"), "no control line from tomorrow on")
    End Sub

    <Test()> Public Sub ActualizarStocksSacaElMaterialConsumidoDelAlmacen()
        Dim articulo As String = ArticuloEnAlmacen(Almacen, 20, 3)
        Dim ot As DataTable = NuevaOT(Datos.Activo(0))
        Dim idot As Integer = ot.Rows(0)("IDOT")
        Dim mat As BusinessData = LineaControl(idot, enumOTTipoLineasControl.Material, "Fecha", Today, "QConsumida", 6, "PrecioMatA", 3, "UDValoracion", 1)
        mat("IDArticulo") = articulo
        mat("IDAlmacen") = Almacen
        GuardarOT(ot, TablaControl(mat))
        Assert.AreEqual(enumavlEstadoStock.avlNoActualizado, CType(LineasControl(idot).Rows(0)("EstadoStock"), enumavlEstadoStock), "pending")

        Dim r() As StockUpdateData = Tarea(GetType(ProcesoOT), "ActualizarStocks", New ProcesoOT.DatosActualizarStock With {.IDOT = idot})
        Assert.AreEqual(1, r.Length)
        Assert.AreEqual(EstadoStock.ConMovimiento, r(0).Estado)
        Assert.AreEqual(14, Stock(articulo, Almacen))
        Dim l As DataRow = LineasControl(idot).Rows(0)
        Assert.AreEqual(enumavlEstadoStock.avlActualizado, CType(l("EstadoStock"), enumavlEstadoStock))
        Dim mov As DataRow = New HistoricoMovimiento().SelOnPrimaryKey(l("IDMovimiento")).Rows(0)
        Assert.AreEqual(-6, mov("Cantidad"))
        Assert.AreEqual(enumTipoMovimiento.tmSalContraActivos, CType(mov("IDTipoMovimiento"), enumTipoMovimiento))
        Assert.AreEqual(0, CType(Tarea(GetType(ProcesoOT), "ActualizarStocks", New ProcesoOT.DatosActualizarStock With {.IDOT = idot}), StockUpdateData()).Length, _
                        "a moved line is not moved again")
    End Sub

    <Test()> Public Sub CambiarLaCantidadDeUnMaterialMovidoCorrigeSuMovimiento()
        Dim articulo As String = ArticuloEnAlmacen(Almacen, 20, 3)
        Dim ot As DataTable = NuevaOT(Datos.Activo(0))
        Dim idot As Integer = ot.Rows(0)("IDOT")
        Dim mat As BusinessData = LineaControl(idot, enumOTTipoLineasControl.Material, "Fecha", Today, "QConsumida", 6, "PrecioMatA", 3, "UDValoracion", 1)
        mat("IDArticulo") = articulo
        mat("IDAlmacen") = Almacen
        GuardarOT(ot, TablaControl(mat))
        Tarea(GetType(ProcesoOT), "ActualizarStocks", New ProcesoOT.DatosActualizarStock With {.IDOT = idot})

        Dim cab As DataTable = New MntoOT().SelOnPrimaryKey(idot)
        cab.Rows(0)("DescOT") = "Cambiada"
        Dim lineas As DataTable = LineasControl(idot)
        lineas.Rows(0)("QConsumida") = 9
        GuardarOT(cab, lineas)
        Assert.AreEqual(11, Stock(articulo, Almacen), "20 less the 9 now consumed")
        Dim l As DataRow = LineasControl(idot).Rows(0)
        Assert.AreEqual(-9, New HistoricoMovimiento().SelOnPrimaryKey(l("IDMovimiento")).Rows(0)("Cantidad"))
    End Sub

    <Test()> Public Sub BorrarUnMaterialMovidoDevuelveSuStock()
        Dim articulo As String = ArticuloEnAlmacen(Almacen, 20, 3)
        Dim ot As DataTable = NuevaOT(Datos.Activo(0))
        Dim idot As Integer = ot.Rows(0)("IDOT")
        Dim mat As BusinessData = LineaControl(idot, enumOTTipoLineasControl.Material, "Fecha", Today, "QConsumida", 5, "PrecioMatA", 3, "UDValoracion", 1)
        mat("IDArticulo") = articulo
        mat("IDAlmacen") = Almacen
        GuardarOT(ot, TablaControl(mat))
        Tarea(GetType(ProcesoOT), "ActualizarStocks", New ProcesoOT.DatosActualizarStock With {.IDOT = idot})
        Dim movimiento As Object = LineasControl(idot).Rows(0)("IDMovimiento")
        Assert.AreEqual(15, Stock(articulo, Almacen))

        Dim lineas As DataTable = LineasControl(idot)
        lineas.Rows(0).Delete()
        GuardarTabla(GetType(MntoOTControlLinea).Name, lineas)
        Assert.AreEqual(0, LineasControl(idot).Rows.Count)
        Assert.AreEqual(20, Stock(articulo, Almacen))
        Assert.AreEqual(0, New HistoricoMovimiento().SelOnPrimaryKey(movimiento).Rows.Count, "its movement goes")
    End Sub

    <Test()> Public Sub ConGestionDeAlquilerUnaMaquinaAlquiladaLlevaLaOrdenASuObraYSuDireccion()
        ' The seeded rental A-EJ-01 of O78CLI (078's seeds: db/app/seed/70_078_Alquiler.sql gives it its
        ' site address), its job 1; the machine went out to it on a deposit note (its lot).
        Dim activo As String = Datos.Activo(0)
        Dim albaran As Integer = NuevoID()
        Dim alb As New AlbaranVentaCabecera
        Dim lin As New AlbaranVentaLinea
        Dim cab As DataTable = NuevaFila(alb, New Object() {"IDAlbaran", albaran, "NAlbaran", "AV075-" & albaran, "FechaAlbaran", #6/3/2024#, _
                                                            "IDTipoAlbaran", "A078DEP", "IDCliente", "O78CLI", "IDMoneda", Moneda, "CambioA", 1, "CambioB", 1, "Estado", 0})
        Dim linea As DataTable = NuevaFila(lin, New Object() {"IDLineaAlbaran", NuevoID(), "IDAlbaran", albaran, "IDObra", 97800200, "IDTrabajo", 97800211, _
                                                            "IDArticulo", "ALQ-AND", "QServida", 1, "Lote", activo})
        cab.TableName = alb.Entity
        linea.TableName = lin.Entity
        Using TestSession.EnterCall()
            BusinessHelper.UpdateTable(cab)
            BusinessHelper.UpdateTable(linea)
        End Using
        Dim antes As String = New Cyrinex.Expertis.Business.General.Parametro().Texto("GESTALQ")
        Parametro("GESTALQ", "1")
        Try
            Dim bo As New MntoOT
            Dim ot As BusinessData = New BusinessData(NuevaOT(activo).Rows(0))
            ot = bo.ApplyBusinessRule("IDActivo", activo, ot, New BusinessData)
            Assert.AreEqual(97800200, CInt(ot("IDObra")))
            Assert.AreEqual(97800211, CInt(ot("IDTrabajo")))
            Assert.AreEqual("O78CLI", ot("IDCliente"))
            Assert.AreEqual("Calle del Andamio 7", ot("Direccion"), "the project's site address")
            Assert.AreEqual("Valladolid", ot("Poblacion"))

            ' The same project typed again finds the machine there (the deposit notes of the project).
            ot = bo.ApplyBusinessRule("IDObra", 97800200, ot, New BusinessData)
            Assert.AreEqual(97800211, CInt(ot("IDTrabajo")))
        Finally
            Parametro("GESTALQ", antes)
            ' The note gone again, so that what the rental has to bill stays what its seeds give.
            Using TestSession.EnterCall()
                AdminData.Execute("DELETE FROM tbAlbaranVentaLinea WHERE IDAlbaran = " & albaran, ExecuteCommand.ExecuteNonQuery)
                AdminData.Execute("DELETE FROM tbAlbaranVentaCabecera WHERE IDAlbaran = " & albaran, ExecuteCommand.ExecuteNonQuery)
            End Using
        End Try
    End Sub

End Class
