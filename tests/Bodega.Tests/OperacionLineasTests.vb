' 064 Bodega: the cellar operations' lines (OPERACION_REAL / OPERACION_PREVISTA): the operation control
' reads a real operation's wines through their views, saves a line through the entity it names (the line
' takes its key), and adds a crew's workers to its labour grids (the real lines with the hour kind's rate
' for each worker's category, the planned ones with their hours only).
<TestFixture()> Public Class OperacionLineasTests

    <OneTimeSetUp()> Public Sub Abrir()
        TestSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        TestSession.Close()
    End Sub

    ''' <summary>The seeded OP098-1 reads its two origin wines and its destination through the real views.</summary>
    <Test()> Public Sub LaOperacionRealLeeSusVinosOrigenYDestino()
        Dim f As New StringFilterItem("NOperacion", "OP098-1")
        Dim origen As DataTable = New DataEngine().Filter(OPERACION_REAL.View_OperacionVinoOrigen, f)
        CollectionAssert.AreEquivalent(New String() {"D005A", "D005C"}, origen.AsEnumerable.Select(Function(r) CStr(r("IDDeposito"))).ToArray)
        Dim destino As DataTable = New DataEngine().Filter(OPERACION_REAL.View_OperacionVinoDestino, f)
        Assert.AreEqual(1, destino.Rows.Count)
        Assert.AreEqual("D005B", destino.Rows(0)("IDDeposito"))
        Assert.AreEqual(200, CDbl(destino.Rows(0)("Cantidad")))
    End Sub

    ''' <summary>A destination line of a planned operation saved through the entity OPERACION_PREVISTA names gets its key and shows as a destination.</summary>
    <Test()> Public Sub UnaLineaGuardadaPorSuEntidadTomaSuClave()
        Dim bo As BusinessHelper
        Using TestSession.EnterCall()
            bo = BusinessHelper.CreateBusinessObject(OPERACION_PREVISTA.OperacionVino)
        End Using
        Dim dt As DataTable = bo.AddNew()
        Dim r As DataRow = dt.NewRow
        r("NOperacionPlan") = "OPP098-1"
        r("Destino") = True
        r("IDDeposito") = "D005C"
        r("Cantidad") = 100
        dt.Rows.Add(r)
        dt = bo.Update(dt)
        Dim id As Object = dt.Rows(0)("IDLineaOperacionVinoPlan")
        Try
            Assert.IsInstanceOf(Of Guid)(id)
            Dim destino As DataTable = New DataEngine().Filter(OPERACION_PREVISTA.View_OperacionVinoDestino, New GuidFilterItem("IDLineaOperacionVinoPlan", id))
            Assert.AreEqual("D005C", destino.Rows(0)("IDDeposito"))
        Finally
            bo.Delete(bo.SelOnPrimaryKey(id))
        End Try
    End Sub

    ''' <summary>The crew CU098's 8 hours as a total are shared by its two workers (4 each) at the AUX rate of the hour kind HN (15).</summary>
    <Test()> Public Sub LaCuadrillaRealRepartePorOperarioConLaTasaDeSuCategoria()
        Dim dt As DataTable
        Using TestSession.EnterCall()
            dt = BdgVinoMOD.GeneracionOperariosPartesAgrupados(New BdgVinoMOD.dataGrupoOperario("CU098", "HN", 8, enumFactor.Total), New ServiceProvider)
        End Using
        CollectionAssert.AreEqual(New String() {"OP098A", "OP098B"}, dt.AsEnumerable.Select(Function(r) CStr(r("IDOperario"))).ToArray)
        For Each r As DataRow In dt.Rows
            Assert.AreEqual(4, CDbl(r("Tiempo")))
            Assert.AreEqual(15, CDbl(r("Tasa")))
            Assert.AreEqual("AUX", r("IDCategoria"))
            Assert.AreEqual("HN", r("IDHora"))
        Next
    End Sub

    ''' <summary>A planned crew's hours given per worker stay each worker's, with no hour kind and so no rate.</summary>
    <Test()> Public Sub LaCuadrillaPlanificadaDaSusHorasSinTasa()
        Dim dt As DataTable
        Using TestSession.EnterCall()
            dt = BdgOperacionPlanMOD.GeneracionOperariosPartesAgrupados(New BdgOperacionPlanMOD.dataGrupoOperario("CU098", 3, enumFactor.PorOperario), New ServiceProvider)
        End Using
        Assert.AreEqual(2, dt.Rows.Count)
        For Each r As DataRow In dt.Rows
            Assert.AreEqual(3, CDbl(r("Tiempo")))
            Assert.AreEqual(0, CDbl(r("Tasa")))
            Assert.IsTrue(IsDBNull(r("IDHora")))
        Next
    End Sub

End Class
