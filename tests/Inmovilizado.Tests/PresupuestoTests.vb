' 192 Presupuesto: the cost simulations and estimates of an article (Ventas > Presupuestos de Coste),
' one screen opened as two programs; and the new budget its "new" dialog makes, from an article's
' structure and route or from another budget. Seeded: P192-SILLA (materials 20, sawing 10,
' varnishing 8), simulation 192001 and estimate 192002 (PC-0001).
<TestFixture()> Public Class PresupuestoTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Ayudas.Cerrar()
    End Sub

    Private Shared Sub Aceptar(ByVal form As SimpleMnto)
        form.GetType().GetMethod("UpdateChanges", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, Nothing)
        Application.DoEvents()
    End Sub

    Private Shared Sub Borrar(ByVal id As Integer)
        Dim f As New NumberFilterItem("IDPresupuesto", id)
        Dim m As New PresupuestoCosteMaterial : m.Delete(m.Filter(f))
        Dim o As New PresupuestoCosteOperacion : o.Delete(o.Filter(f))
        Dim v As New PresupuestoCosteVarios : v.Delete(v.Filter(f))
        Dim p As New PresupuestoCosteEstandar : p.Delete(p.SelOnPrimaryKey(id))
    End Sub

    <Test()> Public Sub CSTDSIMUMuestraLaSimulacionConSusLineasYGuardaSuMargen()
        Dim form As SimpleMnto = DirectCast(Ayudas.Abrir("CSTDSIMU"), SimpleMnto)
        Dim p As New PresupuestoCosteEstandar
        Try
            Ayudas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {192001}))
            Application.DoEvents()
            Assert.AreEqual("P192-SILLA", form.CurrentRow("IDArticuloPresupuesto"))
            CollectionAssert.AreEquivalent({"P192-ASIENTO", "P192-PATA"}, Ayudas.Columna(Ayudas.Control(Of Grid)(form, "gridMateriales"), "IDComponente"))
            CollectionAssert.AreEqual({"P192SER"}, Ayudas.Columna(Ayudas.Control(Of Grid)(form, "gridOperaciones"), "IDOperacion"))
            CollectionAssert.AreEqual({"P192BAR"}, Ayudas.Columna(Ayudas.Control(Of Grid)(form, "gridSubcontrataciones"), "IDOperacion"))

            ' A 20% overall margin on its cost of 38 gives the sale price (a markup: 45.6).
            form.CurrentRow("PorcentajeBeneficio") = 20
            Ayudas.SinMensajes(Sub() Aceptar(form))
            Dim saved As DataRow = p.SelOnPrimaryKey(192001).Rows(0)
            Assert.AreEqual(20.0, CDbl(saved("PorcentajeBeneficio")))
            Assert.AreEqual(45.6, CDbl(saved("PVPA")), 0.001)
        Finally
            Dim dt As DataTable = p.SelOnPrimaryKey(192001)
            dt.Rows(0)("PorcentajeBeneficio") = 0 : dt.Rows(0)("PVPA") = 38
            p.Update(dt)
        End Try
    End Sub

    <Test()> Public Sub CSTDPRESUPMuestraLosPresupuestosYNoLasSimulaciones()
        Dim form As SimpleMnto = DirectCast(Ayudas.Abrir("CSTDPRESUP"), SimpleMnto)
        Ayudas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {192002}))
        Application.DoEvents()
        Assert.AreEqual("PC-0001", form.CurrentRow("NPresupuesto"))
        Assert.AreEqual("PC-0001", Ayudas.Control(Of Cyrinex.Expertis.Engine.UI.TextBox)(form, "txtNPresupuesto").Text)
        ' The estimates' program lists no simulation.
        Dim f As IFilter = form.FilterCriteria
        Assert.AreEqual(0, New PresupuestoCosteEstandar().Filter(New Filter() From {f, New NumberFilterItem("IDPresupuesto", 192001)}).Rows.Count)
    End Sub

    <Test()> Public Sub UnaSimulacionDesdeElArticuloTomaSuEstructuraYSuRuta()
        Dim dt As DataTable = New PresupuestoCosteEstandar().NuevoPresupuesto(enumpceFuente.Articulos, "P192-SILLA", "P192-SILLA2", "01", "", _
                                                                             enumpceTipoCoste.Simulado, "")
        Dim id As Integer = CInt(dt.Rows(0)("IDPresupuesto"))
        Try
            Dim c As DataRow = dt.Rows(0)
            Assert.IsTrue(c.IsNull("NPresupuesto"))
            Assert.AreEqual("P192-SILLA2", c("IDArticuloPresupuesto"))
            Assert.AreEqual(20.0, CDbl(c("CosteMatStdA")))
            Assert.AreEqual(10.0, CDbl(c("CosteOpeStdA")))
            Assert.AreEqual(8.0, CDbl(c("CosteExtStdA")))
            Assert.AreEqual(38.0, CDbl(c("CosteStdA")))
            Dim pata As DataRow = New PresupuestoCosteMaterial().Filter(New NumberFilterItem("IDPresupuesto", id)).Select("IDComponente = 'P192-PATA'")(0)
            Assert.AreEqual(10.0, CDbl(pata("CosteStdA")))
            Assert.AreEqual(2, New PresupuestoCosteOperacion().Filter(New NumberFilterItem("IDPresupuesto", id)).Rows.Count)
        Finally
            Borrar(id)
        End Try
    End Sub

    <Test()> Public Sub UnPresupuestoDesdeUnaSimulacionLaCopiaYTomaSuNumeroDelContador()
        Dim dt As DataTable = New PresupuestoCosteEstandar().NuevoPresupuesto(enumpceFuente.PresupuestoSimulacion, "192001", "P192-SILLA", "", "", _
                                                                             enumpceTipoCoste.Estimado, "PCE")
        Dim id As Integer = CInt(dt.Rows(0)("IDPresupuesto"))
        Try
            StringAssert.StartsWith("PC-", CStr(dt.Rows(0)("NPresupuesto")))
            Assert.AreNotEqual("PC-0001", dt.Rows(0)("NPresupuesto"))
            Assert.AreEqual(38.0, CDbl(dt.Rows(0)("CosteStdA")))
            Assert.AreEqual(2, New PresupuestoCosteMaterial().Filter(New NumberFilterItem("IDPresupuesto", id)).Rows.Count)
            ' The simulation it came from keeps its own lines.
            Assert.AreEqual(2, New PresupuestoCosteMaterial().Filter(New NumberFilterItem("IDPresupuesto", 192001)).Rows.Count)
        Finally
            Borrar(id)
        End Try

        ' An estimate needs its counter.
        Dim ex As Exception = Assert.Catch(Sub()
                                               Dim p As New PresupuestoCosteEstandar
                                               p.NuevoPresupuesto(enumpceFuente.PresupuestoSimulacion, "192001", "P192-SILLA", "", "", enumpceTipoCoste.Estimado, "")
                                           End Sub)
        StringAssert.Contains("contador", ex.ToString())
    End Sub

End Class
