' Preventive maintenance (075): the planning of the orders due (MntoOTGeneraPreventivo.FPlanificacion)
' by date (mandatory on fixed dates, optional from the period asked, weekdays left out) and by usage
' counter (the readings, then the counter's slope), the orders generated from the planning
' (MntoOT.GenerarNuevaOT: number, type, planned materials and contract, the planning row marked),
' the plan's last intervention when its order closes or goes, and the counter readings.
<TestFixture()> Public Class PreventivoTests

    Private Almacen As String
    Private Operario As String
    Private Cultura As CultureInfo

    <OneTimeSetUp()> Public Sub Abrir()
        ' The program is Spanish: its dates go through text as dd/MM/yyyy.
        Cultura = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New CultureInfo("es-ES")
        TestSession.Open()
        MonedaInterna()
        Almacen = Datos.Almacen()
        ' The readings are taken by the operator of the session's user.
        Dim usuario As Guid = TestSession.Token.UserID
        Dim dt As DataTable = New Cyrinex.Expertis.Business.General.Operario().Filter(New GuidFilterItem("IDUsuario", usuario))
        If dt.Rows.Count = 0 Then
            Operario = NuevoCodigo("O")
            Insertar(New Cyrinex.Expertis.Business.General.Operario(), "IDOperario", Operario, "DescOperario", "Administrador", "IDUsuario", usuario)
        Else
            Operario = dt.Rows(0)("IDOperario")
        End If
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        TestSession.Close()
        Thread.CurrentThread.CurrentCulture = Cultura
    End Sub

    Private Function Planificar(ByVal activo As String, ByVal desde As Date, ByVal hasta As Date) As DataRow()
        Dim f As New Filter
        f.Add(New StringFilterItem("IDActivo", activo))
        Dim dt As DataTable = Tarea(GetType(MntoOTGeneraPreventivo), "FPlanificacion", New MntoOTGeneraPreventivo.DatosFPlanificacion(f, desde, hasta))
        Return dt.Select("IDActivo = '" & activo & "'", "FechaSolicitud")
    End Function

    <Test()> Public Sub UnPlanObligatorioEnFechasFijasSigueASuUltimaIntervencionYSaltaLosDiasExcluidos()
        Dim activo As String = Datos.Activo(0)
        Dim prev As String = Preventivo()
        PlanActivo(prev, activo, "ContadorFecha", enumpaContadorFecha.Fecha, "FechaInicio", #1/5/2026#, "FechaUltima", #2/10/2026#, _
                   "Periodo", 1, "TipoPeriodo", 2, "Obligatorio", True, "Criterio", 0)
        Dim r() As DataRow = Planificar(activo, #3/1/2026#, #5/31/2026#)
        Assert.AreEqual(3, r.Length)
        Assert.AreEqual(#3/10/2026#, r(0)("FechaSolicitud"), "a month after the last intervention")
        Assert.AreEqual(#4/10/2026#, r(1)("FechaSolicitud"))
        Assert.AreEqual(#5/11/2026#, r(2)("FechaSolicitud"), "Sunday the 10th is left out: the Monday")
        Assert.IsTrue(CBool(r(0)("LanzarOT")), "mandatory orders are launched")
        Assert.IsFalse(CBool(r(0)("OTGenerada")))
        Assert.AreEqual(prev, r(0)("IDPreventivo"))
    End Sub

    <Test()> Public Sub UnPlanOpcionalEmpiezaEnElPeriodoPedidoSobreLaRejillaDeSuInicio()
        Dim activo As String = Datos.Activo(0)
        Dim prev As String = Preventivo()
        PlanActivo(prev, activo, "ContadorFecha", enumpaContadorFecha.Fecha, "FechaInicio", #1/5/2026#, "FechaUltima", #2/10/2026#, _
                   "Periodo", 1, "TipoPeriodo", 2, "Obligatorio", False, "Criterio", 1)
        Dim r() As DataRow = Planificar(activo, #3/1/2026#, #5/31/2026#)
        Assert.AreEqual(3, r.Length)
        Assert.AreEqual(#3/5/2026#, r(0)("FechaSolicitud"), "the 5th of each month from its start, from March on")
        Assert.AreEqual(#4/6/2026#, r(1)("FechaSolicitud"), "Sunday the 5th: the Monday")
        Assert.AreEqual(#5/6/2026#, r(2)("FechaSolicitud"), "a month after the moved date")
        Assert.IsFalse(CBool(r(0)("LanzarOT")))
    End Sub

    <Test()> Public Sub UnPlanPorContadorVencePorSusLecturasYLuegoPorSuPendiente()
        Dim activo As String = Datos.Activo(0)
        Dim prev As String = Preventivo()
        Dim contador As Integer = NuevoID()
        Insertar(New PreventivoContador(), "IDContadorPrev", contador, "DescContadorPrev", "Horas " & contador, "Resetear", False, _
                 "Medidas", 0, "Pendiente", 10, "UltimaMedida", 1120)
        Insertar(New PreventivoContadorHist(), "IDHistoricoContador", NuevoID(), "IDContadorPrev", contador, "Fecha", #2/9/2026#, _
                 "UltimaMedida", 1060, "MedidaReseteo", 60, "IDOperario", Operario)
        Insertar(New PreventivoContadorHist(), "IDHistoricoContador", NuevoID(), "IDContadorPrev", contador, "Fecha", #2/16/2026#, _
                 "UltimaMedida", 1120, "MedidaReseteo", 60, "IDOperario", Operario)
        PlanActivo(prev, activo, "ContadorFecha", enumpaContadorFecha.Contador, "IDContadorPrev", contador, "IntervaloContador", 100, _
                   "FechaInicio", #1/5/2026#, "FechaUltima", #2/2/2026#, "PeriodoMinimo", 0, "Obligatorio", True)
        Dim r() As DataRow = Planificar(activo, #2/1/2026#, #3/10/2026#)
        Assert.AreEqual(3, r.Length)
        Assert.AreEqual(#2/16/2026#, r(0)("FechaSolicitud"), "the reading at which 100 units are reached")
        Assert.AreEqual(#2/26/2026#, r(1)("FechaSolicitud"), "100 more at 10 a day: the reading of the 16th is not counted again")
        Assert.AreEqual(#3/9/2026#, r(2)("FechaSolicitud"), "100 more at 10 a day, Sunday the 8th left out: the Monday")
    End Sub

    <Test()> Public Sub LasOrdenesGeneradasDelPlanLlevanSusMaterialesYSuContrata()
        Dim activo As String = Datos.Activo(60)
        Dim prev As String = Preventivo(3)
        Dim contrata As String = Contratista()
        Dim linea As Integer = PlanActivo(prev, activo, "ContadorFecha", enumpaContadorFecha.Fecha, "FechaInicio", #1/5/2026#, _
                                          "FechaUltima", #2/10/2026#, "Periodo", 1, "TipoPeriodo", 2, "Obligatorio", True, "Criterio", 0, _
                                          "ConContrata", True, "IDProveedor", contrata)
        Dim articulo As String = ArticuloEnAlmacen(Almacen, 10, 7)
        Insertar(New PreventivoMaterial(), "IDLineaArticulo", NuevoID(), "IDLineaActivo", linea, "IDArticulo", articulo, "QCantidad", 4)
        Dim plan() As DataRow = Planificar(activo, #3/1/2026#, #3/31/2026#)
        Assert.AreEqual(1, plan.Length)

        Dim gen As New MntoOT.DatosGenerarNuevaOT
        gen.Dt = plan(0).Table.Clone()
        gen.Dt.ImportRow(plan(0))
        gen.IDContador = "OT"
        Dim info As NuevaOTUpdateInfo = Tarea(GetType(MntoOT), "GenerarNuevaOT", gen)
        Assert.AreEqual(1, info.IDOT.Length)
        Dim ot As DataRow = Orden(CInt(info.IDOT(0)))
        Assert.AreEqual(info.OTsGeneradas(0), ot("NROT"))
        StringAssert.StartsWith("OT", CStr(ot("NROT")))
        Assert.AreEqual("PRE", ot("IDTipoOT"), "the preventive type")
        Assert.AreEqual(prev, ot("IDPreventivo"))
        Assert.AreEqual("Preventivo " & prev, ot("DescOT"))
        Assert.AreEqual(#3/10/2026#, ot("FechaSolicitud"))
        Assert.AreEqual(60, ot("CosteParada"), "the asset's")

        Dim lineas As DataTable = LineasPrevistas(CInt(info.IDOT(0)))
        Dim mat() As DataRow = lineas.Select("Tipo = " & CInt(enumOTTipoLineasPrev.Material))
        Assert.AreEqual(1, mat.Length)
        Assert.AreEqual(articulo, mat(0)("IDArticulo"))
        Assert.AreEqual(4, mat(0)("QPrev"))
        Assert.AreEqual(7, mat(0)("TasaPrevMatA"), "the article's standard price")
        Assert.AreEqual(28, mat(0)("ImporteA"))
        Dim con() As DataRow = lineas.Select("Tipo = " & CInt(enumOTTipoLineasPrev.Subcontratas))
        Assert.AreEqual(1, con.Length)
        Assert.AreEqual(contrata, con(0)("IDContrata"))
        Assert.AreEqual(3, con(0)("TiempoOperario"), "the plan's planned time")

        Dim marcada As DataRow = New MntoOTGeneraPreventivo().SelOnPrimaryKey(plan(0)("IDOTPreventivo")).Rows(0)
        Assert.IsTrue(CBool(marcada("OTGenerada")))
        Assert.AreEqual(CInt(info.IDOT(0)), marcada("IDOT"))
    End Sub

    <Test()> Public Sub CerrarUnaOrdenDelPlanLaHaceSuUltimaIntervencionYBorrarlaDevuelveLaAnterior()
        Dim activo As String = Datos.Activo(0)
        Dim prev As String = Preventivo()
        Dim linea As Integer = PlanActivo(prev, activo, "ContadorFecha", enumpaContadorFecha.Fecha, "FechaInicio", #1/5/2026#, _
                                          "Periodo", 1, "TipoPeriodo", 2)
        Dim ot1 As DataTable = NuevaOT(activo, "IDPreventivo", prev, "IDTipoOT", "PRE")
        Dim id1 As Integer = ot1.Rows(0)("IDOT")
        GuardarOT(ot1)
        Dim ot2 As DataTable = NuevaOT(activo, "IDPreventivo", prev, "IDTipoOT", "PRE")
        Dim id2 As Integer = ot2.Rows(0)("IDOT")
        GuardarOT(ot2)

        Dim cerrar = Sub(id As Integer, fecha As Date)
                         Dim dt As New DataTable
                         dt.Columns.Add("IDOT", GetType(Integer))
                         dt.Rows.Add(id)
                         Tarea(GetType(MntoOT), "CerrarOT", New MntoOT.DatosCerrarOT With {.Dt = dt, .FechaCierre = fecha})
                     End Sub
        cerrar(id1, #3/1/2026#)
        cerrar(id2, #4/1/2026#)
        Assert.AreEqual("CE", Orden(id2)("IDEstadoOT"), "the closing state")
        Assert.AreEqual(#4/1/2026#, Orden(id2)("FechaCierre"))
        Dim pa As DataRow = New PreventivoActivo().SelOnPrimaryKey(linea).Rows(0)
        Assert.AreEqual(#4/1/2026#, pa("FechaUltima"))
        Assert.AreEqual(id2, pa("IDOT"))
        Assert.AreEqual(Orden(id2)("NROT"), pa("NROT"))

        Dim dt2 As DataTable = New MntoOT().SelOnPrimaryKey(id2)
        dt2.Rows(0).Delete()
        GuardarTabla(GetType(MntoOT).Name, dt2)
        Assert.AreEqual(0, New MntoOT().SelOnPrimaryKey(id2).Rows.Count)
        pa = New PreventivoActivo().SelOnPrimaryKey(linea).Rows(0)
        Assert.AreEqual(#3/1/2026#, pa("FechaUltima"), "the plan's other closed order")
        Assert.AreEqual(id1, pa("IDOT"))
    End Sub

    <Test()> Public Sub UnaLecturaDeUnContadorQueSeReseteaSeAcumulaEnSuHistorico()
        Dim contador As Integer = NuevoID()
        Insertar(New PreventivoContador(), "IDContadorPrev", contador, "DescContadorPrev", "Km " & contador, "Resetear", True, "Medidas", 0, "UltimaMedida", 500)
        Insertar(New PreventivoContadorHist(), "IDHistoricoContador", NuevoID(), "IDContadorPrev", contador, "Fecha", Today.AddDays(-10), _
                 "UltimaMedida", 500, "MedidaReseteo", 500, "IDOperario", Operario)
        Dim lecturas As New DataTable
        lecturas.Columns.Add("IDContadorPrev", GetType(String))
        lecturas.Columns.Add("Medida", GetType(Double))
        lecturas.Rows.Add(contador, 120)
        Dim ot As DataTable = NuevaOT(Datos.Activo(0))
        Dim idot As Integer = ot.Rows(0)("IDOT")
        GuardarOT(ot)

        Dim hecho As Boolean = Tarea(GetType(PreventivoContadorHist), "IntroducirMedidaContador", _
                                     New PreventivoContadorHist.DatosIntMedidaContador With {.Dt = lecturas, .IDOT = idot, .NROT = Orden(idot)("NROT")})
        Assert.IsTrue(hecho)
        Dim hist() As DataRow = New PreventivoContadorHist().Filter(New NumberFilterItem("IDContadorPrev", contador)).Select(Nothing, "Fecha")
        Assert.AreEqual(2, hist.Length)
        Assert.AreEqual(620, hist(1)("UltimaMedida"), "the 120 since the reset over the 500 before")
        Assert.AreEqual(120, hist(1)("MedidaReseteo"))
        Assert.AreEqual(idot, hist(1)("IDOT"))
        Assert.AreEqual(Operario, hist(1)("IDOperario"))
        Dim c As DataRow = New PreventivoContador().SelOnPrimaryKey(contador).Rows(0)
        Assert.AreEqual(120, c("UltimaMedida"))
        Assert.AreEqual(Today, c("Fecha"))
        Assert.AreEqual(12, c("Pendiente"), 0.000001, "500 then 120 ten days later: 12 a day")
    End Sub

End Class
