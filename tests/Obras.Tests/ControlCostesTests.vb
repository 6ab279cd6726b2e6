' Cost control of a project by the levels of its jobs: a save notes which kinds of line of which jobs
' changed (GeneralObras.ConfigurarRecalculoImportes); the recalculation (ProcesoObra.RecalcularImportes)
' sums each job's planned lines for a unit and for its quantity and its actual (control) lines, adds
' its children's, and carries the amounts up the levels to the project; a job that does not accumulate
' keeps the unit amount typed; a control job gathers the cost of the client jobs linked to it, of the
' selected jobs alone, with their first level, or with the last level below them.
<TestFixture()> Public Class ControlCostesTests

    <OneTimeSetUp()> Public Sub Abrir()
        TestSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        TestSession.Close()
    End Sub

    Private Sub LineaMaterial(ByVal obra As Integer, ByVal trabajo As Integer, ByVal coste As Double, ByVal venta As Double)
        Fila(New ObraMaterial(), "IDLineaMaterial", NuevoID(), "IDObra", obra, "IDTrabajo", trabajo, "IDMaterial", Material, _
             "DescMaterial", "Hormigón", "QUnidad", 1, "ImpPrevMatA", coste, "ImpPrevMatVentaA", venta, "Facturable", True, "Estado", CInt(enumomEstado.omPendiente))
    End Sub

    Private Sub LineaMOD(ByVal obra As Integer, ByVal trabajo As Integer, ByVal coste As Double, ByVal venta As Double)
        Fila(New ObraMOD(), "IDLineaMOD", NuevoID(), "IDObra", obra, "IDTrabajo", trabajo, "HorasUnidad", 1, _
             "ImpPrevModA", coste, "ImpPrevModVentaA", venta, "Facturable", True, "Estado", CInt(enumomodEstado.omodPendiente))
    End Sub

    Private Sub ConsumoMaterial(ByVal obra As Integer, ByVal trabajo As Integer, ByVal coste As Double)
        Fila(New ObraMaterialControl(), "IDLineaMaterialControl", NuevoID(), "IDObra", obra, "IDTrabajo", trabajo, "IDMaterial", Material, _
             "Fecha", Today, "QReal", 1, "ImpRealMatA", coste, "Facturable", True)
    End Sub

    ''' <summary>Notes the change of the entity's lines of the job and recalculates, as a save of the project does.</summary>
    Private Sub Recalcular(ByVal obra As Integer, ByVal entidad As String, ByVal trabajo As Integer)
        EnLlamada(Sub(s)
                      Dim doc As New DocumentoObra(obra)
                      ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, _
                          New GeneralObras.DatosRecalcularImportes(doc, entidad, trabajo), s)
                      ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf ProcesoObra.RecalcularImportes, doc, s)
                  End Sub)
    End Sub

    <Test()> Public Sub LosCostesDeUnTrabajoSubenPorSusNivelesHastaElProyecto()
        Dim obra As Integer = Datos.Obra()
        Dim capitulo As Integer = Trabajo(obra, 1, tipoLinea:=1)
        Dim hijo As Integer = Trabajo(obra, 4, capitulo, 1)
        LineaMaterial(obra, hijo, 100, 125)
        LineaMOD(obra, hijo, 50, 60)
        ConsumoMaterial(obra, hijo, 80)

        Recalcular(obra, "ObraMaterial", hijo)

        Dim t As DataRow = FilaTrabajo(hijo)
        Assert.AreEqual(100, CDbl(t("ImpPrevMatA")), 0.000001, "a unit of the job")
        Assert.AreEqual(400, CDbl(t("ImpPrevQMatA")), 0.000001, "its 4 units")
        Assert.AreEqual(200, CDbl(t("ImpPrevQModA")), 0.000001)
        Assert.AreEqual(150, CDbl(t("ImpPrevTrabajoA")), 0.000001)
        Assert.AreEqual(185, CDbl(t("ImpPrevTrabajoVentaA")), 0.000001)
        Assert.AreEqual(600, CDbl(t("ImpPrevQTrabajoA")), 0.000001)
        Assert.AreEqual(740, CDbl(t("ImpPrevQTrabajoVentaA")), 0.000001)
        Assert.AreEqual(80, CDbl(t("ImpRealMatA")), 0.000001)
        Assert.AreEqual(80, CDbl(t("ImpRealTrabajoA")), 0.000001)

        Dim c As DataRow = FilaTrabajo(capitulo)
        Assert.AreEqual(0, CDbl(c("ImpPrevTrabajoA")), 0.000001, "the chapter has no lines of its own")
        Assert.AreEqual(400, CDbl(c("ImpPrevQMatA")), 0.000001, "its child's")
        Assert.AreEqual(600, CDbl(c("ImpPrevQTrabajoA")), 0.000001)
        Assert.AreEqual(80, CDbl(c("ImpRealTrabajoA")), 0.000001)

        Dim o As DataRow = FilaObra(obra)
        Assert.AreEqual(600, CDbl(o("ImpQPrevA")), 0.000001, "the root jobs")
        Assert.AreEqual(740, CDbl(o("ImpQPrevVentaA")), 0.000001)
        Assert.AreEqual(80, CDbl(o("ImpRealA")), 0.000001)
    End Sub

    <Test()> Public Sub UnTrabajoQueNoAcumulaGuardaSuImporteUnitario()
        Dim obra As Integer = Datos.Obra()
        Dim t As Integer = Trabajo(obra, 3, noAcumular:=True, impPrevTrabajoA:=30)
        LineaMaterial(obra, t, 100, 120)

        Recalcular(obra, "ObraMaterial", t)

        Dim r As DataRow = FilaTrabajo(t)
        Assert.AreEqual(100, CDbl(r("ImpPrevMatA")), 0.000001, "its lines are still summed")
        Assert.AreEqual(30, CDbl(r("ImpPrevTrabajoA")), 0.000001, "the unit amount typed stays")
        Assert.AreEqual(90, CDbl(r("ImpPrevQTrabajoA")), 0.000001, "for its 3 units")
    End Sub

    <Test()> Public Sub UnGuardadoAnotaLaClaseDeLineaQueCambioEnCadaTrabajo()
        Dim obra As Integer = Datos.Obra()
        Dim t1 As Integer = Trabajo(obra, 1)
        Dim t2 As Integer = Trabajo(obra, 1)
        Dim dt As DataTable = EnLlamada(Function(s)
                                            Dim doc As New DocumentoObra(obra)
                                            For Each d As GeneralObras.DatosRecalcularImportes In New GeneralObras.DatosRecalcularImportes() { _
                                                    New GeneralObras.DatosRecalcularImportes(doc, "ObraMaterialControl", t1), _
                                                    New GeneralObras.DatosRecalcularImportes(doc, "ObraMOD", t1), _
                                                    New GeneralObras.DatosRecalcularImportes(doc, "ObraTrabajo", t2), _
                                                    New GeneralObras.DatosRecalcularImportes(doc, "ObraMaterial", 0)}
                                                ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, d, s)
                                            Next
                                            Return doc.dtRecalcularImportes
                                        End Function)
        Assert.AreEqual(2, dt.Rows.Count, "a line without job notes nothing")
        Dim r1 As DataRow = dt.Select("IDTrabajo = " & t1)(0)
        Assert.IsTrue(CBool(r1("MaterialControl")))
        Assert.IsTrue(CBool(r1("MOD")))
        Assert.IsFalse(CBool(r1("Material")))
        Assert.IsFalse(CBool(r1("MODControl")))
        Dim r2 As DataRow = dt.Select("IDTrabajo = " & t2)(0)
        For Each col As String In New String() {"Material", "MOD", "Centros", "Gastos", "Varios", "Medicion", "MaterialControl", "MODControl", _
                                                "CentrosControl", "GastosControl", "VariosControl", "MedicionControl"}
            Assert.IsTrue(CBool(r2(col)), "a change of the job itself recalculates all: " & col)
        Next
    End Sub

    ''' <summary>A job A with a child B (that has a child C) and a child D without children.</summary>
    Private Function Arbol(ByVal obra As Integer) As Integer()
        Dim a As Integer = Trabajo(obra, 1, tipoLinea:=1)
        Dim b As Integer = Trabajo(obra, 1, a, 1, 1)
        Dim c As Integer = Trabajo(obra, 1, b, 2)
        Dim d As Integer = Trabajo(obra, 1, a, 1)
        Return New Integer() {a, b, c, d}
    End Function

    Private Function Seleccion(ByVal idTrabajo As Integer, ByVal primerNivel As Boolean, ByVal multiNivel As Boolean) As Integer()
        Dim info As New ObraTrabajo.DatosInfoTrabajoAgrupador
        info.AplicarPrimerNivel = primerNivel
        info.AplicarMultiNivel = multiNivel
        Dim dt As DataTable = Tarea(Of ObraTrabajo.DatosTrabajosCliente, DataTable)(AddressOf ObraTrabajo.GetTrabajosCliente, _
                                    New ObraTrabajo.DatosTrabajosCliente(New String() {CStr(idTrabajo)}, info))
        Return dt.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("IDTrabajo"))).OrderBy(Function(x) x).ToArray()
    End Function

    <Test()> Public Sub LosTrabajosDeClienteSonLosElegidosSinNiveles()
        Dim t() As Integer = Arbol(Datos.Obra())
        CollectionAssert.AreEqual(New Integer() {t(0)}, Seleccion(t(0), False, False))
    End Sub

    <Test()> Public Sub ConPrimerNivelEntranSusHijos()
        Dim t() As Integer = Arbol(Datos.Obra())
        CollectionAssert.AreEquivalent(New Integer() {t(0), t(1), t(3)}, Seleccion(t(0), True, False))
        CollectionAssert.AreEquivalent(New Integer() {t(0), t(1), t(3)}, Seleccion(t(0), True, True), "the first level goes first")
    End Sub

    <Test()> Public Sub ConMultinivelEntranLosDelUltimoNivel()
        Dim t() As Integer = Arbol(Datos.Obra())
        CollectionAssert.AreEquivalent(New Integer() {t(0), t(2), t(3)}, Seleccion(t(0), False, True))
    End Sub

    <Test()> Public Sub UnTrabajoDeControlSumaElCosteDeLosVinculadosYLoDevuelveAlDesvincular()
        Dim obra As Integer = Datos.Obra()
        Dim control As Integer = Trabajo(obra, 2, noAcumular:=True, impPrevTrabajoA:=10)
        Dim cliente1 As Integer = Trabajo(obra, 1, impPrevTrabajoA:=40)
        Dim cliente2 As Integer = Trabajo(obra, 1, impPrevTrabajoA:=25)
        Dim info As New ObraTrabajo.DatosInfoTrabajoAgrupador
        info.IDTrabajoControlRelacionado = control
        Dim vincular As New ObraTrabajo.DatosTrabajosCliente(New String() {CStr(cliente1), CStr(cliente2)}, info)

        Tarea(Of ObraTrabajo.DatosTrabajosCliente)(AddressOf ObraTrabajo.VincularTrabajoControlRelacionado, vincular)

        Assert.AreEqual(control, CInt(FilaTrabajo(cliente1)("IDTrabajoControlRelacionado")))
        Assert.AreEqual(control, CInt(FilaTrabajo(cliente2)("IDTrabajoControlRelacionado")))
        Dim c As DataRow = FilaTrabajo(control)
        Assert.AreEqual(75, CDbl(c("ImpPrevTrabajoA")), 0.000001, "10 + 40 + 25")
        Assert.AreEqual(150, CDbl(c("ImpPrevQTrabajoA")), 0.000001, "for its 2 units")

        Tarea(Of ObraTrabajo.DatosTrabajosCliente)(AddressOf ObraTrabajo.DesvincularTrabajoControlRelacionado, _
                                                   New ObraTrabajo.DatosTrabajosCliente(New String() {CStr(cliente1)}, info))
        Assert.IsTrue(IsDBNull(FilaTrabajo(cliente1)("IDTrabajoControlRelacionado")))
        Assert.AreEqual(control, CInt(FilaTrabajo(cliente2)("IDTrabajoControlRelacionado")))
        Assert.AreEqual(35, CDbl(FilaTrabajo(control)("ImpPrevTrabajoA")), 0.000001, "75 - 40")
    End Sub

    <Test()> Public Sub NoSeImputaMasDelCienPorCienDeUnProyecto()
        Dim hija As Integer = Datos.Obra()
        Fila(New ObraCoste(), "IDObraCoste", NuevoID(), "IDObra", Datos.Obra(), "IDObraHija", hija, "Porcentaje", 80, "PorcImputado", 80)
        Dim bo As New ObraCoste
        Dim linea As New BusinessData
        linea("IDObraHija") = hija
        StringAssert.Contains("más del 100%", Mensaje(Assert.Catch(Of Exception)(Sub() bo.ApplyBusinessRule("Porcentaje", 30, linea))), "80 imputed already")
    End Sub

    ''' <summary>Deletes the project's only line in its document and runs the save's check of its lines, as a save does; the jobs noted for recalculation.</summary>
    Private Function Borrar(ByVal obra As Integer, ByVal tabla As Func(Of DocumentoObra, DataTable), ByVal comprobar As BusinessProcesses.Task(Of DocumentoObra)) As DataTable
        Return EnLlamada(Function(s)
                             Dim doc As New DocumentoObra(obra)
                             tabla(doc).Rows(0).Delete()
                             ProcessServer.ExecuteTask(Of DocumentoObra)(comprobar, doc, s)
                             Return doc.dtRecalcularImportes
                         End Function)
    End Function

    <Test()> Public Sub BorrarUnaLineaDeManoDeObraAnotaSuTrabajo()
        Dim obra As Integer = Datos.Obra()
        Dim t As Integer = Trabajo(obra, 1)
        LineaMOD(obra, t, 50, 60)
        Dim dt As DataTable = Borrar(obra, Function(d) d.dtMod, AddressOf ProcesoObra.ComprobarActualizacionesMOD)
        Assert.AreEqual(1, dt.Select("IDTrabajo = " & t & " AND MOD = True").Length, "the deleted line's job is recalculated")
    End Sub

    <Test()> Public Sub BorrarUnaLineaDeVariosAnotaSuTrabajo()
        Dim obra As Integer = Datos.Obra()
        Dim t As Integer = Trabajo(obra, 1)
        Fila(New ObraVarios(), "IDLineaVarios", NuevoID(), "IDObra", obra, "IDTrabajo", t, "DescVarios", "Varios", _
             "ImpPrevVariosA", 30, "ImpPrevVariosVentaA", 40, "Facturable", True, "Estado", 0)
        Dim dt As DataTable = Borrar(obra, Function(d) d.dtVarios, AddressOf ProcesoObra.ComprobarActualizacionesVarios)
        Assert.IsNotNull(dt, "a deleted line with amounts notes its job")
        Assert.AreEqual(1, dt.Select("IDTrabajo = " & t & " AND Varios = True").Length, "the deleted line's job is recalculated")
    End Sub

End Class
