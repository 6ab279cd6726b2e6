' A project made from a budget (ObraCabecera.GenerarObraDesdePresupuesto): the project takes the budget's
' description, client, terms and amounts, the number typed with the suffix of its class; the budget is
' closed and points to it; each budget job becomes a project job in the budget's order, under the
' project job made from its parent, with its budgeted quantity and amounts as planned ones and its
' budget lines as planned lines; a construction company's project is not billable.
<TestFixture()> Public Class ObraDesdePresupuestoTests

    <OneTimeSetUp()> Public Sub Abrir()
        TestSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        TestSession.Close()
    End Sub

    Private Class Presupuesto
        Public ID As Integer
        Public Capitulo As Integer
        Public Zapatas As Integer
        Public Limpieza As Integer
    End Class

    ''' <summary>
    ''' A budget: chapter 1 with the job 1.1 (20 m3 of concrete at 80, sold at 100, and an hour of labour
    ''' at 25 a m3), and the job 2 (one unit of other costs of 150, sold at 200).
    ''' </summary>
    Private Function NuevoPresupuesto() As Presupuesto
        Dim p As New Presupuesto
        p.ID = NuevoID()
        Fila(New ObraPresupCabecera(), "IDPresup", p.ID, "NumPresup", p.ID, "RevPresup", 0, "DescPresup", "Nave " & p.ID, "IDCliente", Cliente, _
             "IDTipoObra", "GEN", "Estado", 0, "FechaPresup", #1/10/2024#, "IDMoneda", "EUR", "CambioA", 1, "CambioB", 1, "IDTipoIva", Iva, _
             "ImpPresupA", 2250, "ImpPresupVentaA", 2700, "ImpQPresupA", 2250, "ImpQPresupVentaA", 2700, "NumeroPedido", "PED-1")
        p.Capitulo = NuevoID()
        p.Zapatas = NuevoID()
        p.Limpieza = NuevoID()
        ' Written children first: the parent of a job may be made after it.
        Fila(New ObraTrabajoPresup(), "IDTrabajoPresup", p.Zapatas, "IDPresup", p.ID, "CodTrabajo", "1.1", "DescTrabajo", "Zapatas", _
             "IDTrabajoPresupPadre", p.Capitulo, "Nivel", 1, "Secuencia", 20, "TipoLinea", 0, "QPresup", 20, "QUnidad", 20, "IDTipoObra", "GEN", _
             "ImpPresupMatA", 80, "ImpPresupMatVentaA", 100, "ImpPresupModA", 25, "ImpPresupModVentaA", 30, _
             "ImpPresupTrabajoA", 105, "ImpPresupTrabajoVentaA", 130, "ImpPresupQTrabajoA", 2100, "ImpPresupQTrabajoVentaA", 2600)
        Fila(New ObraTrabajoPresup(), "IDTrabajoPresup", p.Capitulo, "IDPresup", p.ID, "CodTrabajo", "1", "DescTrabajo", "Cimentación", _
             "Nivel", 0, "Secuencia", 10, "TipoLinea", 1, "QPresup", 1, "QUnidad", 1, "IDTipoObra", "GEN", _
             "ImpPresupQTrabajoA", 2100, "ImpPresupQTrabajoVentaA", 2600)
        Fila(New ObraTrabajoPresup(), "IDTrabajoPresup", p.Limpieza, "IDPresup", p.ID, "CodTrabajo", "2", "DescTrabajo", "Limpieza", _
             "Nivel", 0, "Secuencia", 30, "TipoLinea", 0, "QPresup", 1, "QUnidad", 1, "IDTipoObra", "GEN", _
             "ImpPresupVariosA", 150, "ImpPresupVariosVentaA", 200, "ImpPresupTrabajoA", 150, "ImpPresupTrabajoVentaA", 200, _
             "ImpPresupQTrabajoA", 150, "ImpPresupQTrabajoVentaA", 200)
        Fila(New ObraPresupMaterial(), "IDLineaMaterial", NuevoID(), "IDPresup", p.ID, "IDTrabajoPresup", p.Zapatas, "Secuencia", 10, _
             "IDMaterial", Material, "DescMaterial", "Hormigón HA-25", "QUnidad", 1, "QPresup", 20, "PrecioPresupMatA", 80, _
             "ImpPresupMatA", 80, "PrecioVentaA", 100, "ImpPresupMatVentaA", 100, "UDValoracion", 1, "MargenPresup", 20)
        Fila(New ObraPresupMOD(), "IDLineaMOD", NuevoID(), "IDPresup", p.ID, "IDTrabajoPresup", p.Zapatas, "Secuencia", 20, _
             "HorasUnidad", 1, "HorasPresupMod", 20, "TasaPresupModA", 25, "ImpPresupModA", 25, "ImpPresupModVentaA", 30)
        Fila(New ObraPresupVarios(), "IDLineaVarios", NuevoID(), "IDPresup", p.ID, "IDTrabajoPresup", p.Limpieza, "Secuencia", 10, _
             "IDVarios", "VV", "DescVarios", "Varios de obra", "ImpPresupVariosA", 150, "ImpPresupVariosVentaA", 200)
        Return p
    End Function

    Private Function Generar(ByVal p As Presupuesto, ByVal clase As enumClaseObra, ByVal numero As String) As ObraCabecera.ResultObraCabecera
        Dim datos As New ObraCabecera.DatosGenerarObraDesdePresupuesto(p.ID, String.Empty, clase, numero)
        ' As the budget screen does: the concepts of the budget lines the masters lack (none here) first.
        Dim conceptos As New ObraPresupCabecera.datosConceptosNoExistentes
        conceptos.IDPresup = p.ID
        conceptos = Tarea(Of ObraPresupCabecera.datosConceptosNoExistentes, ObraPresupCabecera.datosConceptosNoExistentes)( _
                        AddressOf ObraPresupCabecera.ObtenerConceptosNoExistentes, conceptos)
        Assert.IsFalse(conceptos.ConvertirDatos, "every concept of the budget is in the masters")
        datos.StDatos = Tarea(Of ObraPresupCabecera.datosConceptosNoExistentes, ObraPresupCabecera.datosConceptosNoExistentes)( _
                            AddressOf ObraPresupCabecera.TratarConceptosNoExistentes, conceptos)
        Return Tarea(Of ObraCabecera.DatosGenerarObraDesdePresupuesto, ObraCabecera.ResultObraCabecera)(AddressOf ObraCabecera.GenerarObraDesdePresupuesto, datos)
    End Function

    Private Function TrabajoDe(ByVal obra As Integer, ByVal trabajoPresup As Integer) As DataRow
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDObra", obra))
        f.Add(New NumberFilterItem("IDTrabajoPresup", trabajoPresup))
        Return New ObraTrabajo().Filter(f).Rows(0)
    End Function

    <Test()> Public Sub ElProyectoTomaLosDatosDelPresupuestoYElPresupuestoSeCierra()
        Dim p As Presupuesto = NuevoPresupuesto()
        Dim num As String = NuevoCodigo("N")
        Dim r As ObraCabecera.ResultObraCabecera = Generar(p, enumClaseObra.cFijo, num)

        Assert.AreEqual(num & "F", r.NObra, "the fixed-price project's suffix")
        Dim o As DataRow = FilaObra(r.IDObra)
        Assert.AreEqual(r.NObra, o("NObra"))
        Assert.AreEqual(p.ID, CInt(o("IDPresup")))
        Assert.AreEqual("Nave " & p.ID, o("DescObra"))
        Assert.AreEqual(Cliente, o("IDCliente"))
        Assert.AreEqual(Iva, o("IDTipoIva"))
        Assert.AreEqual("PED-1", o("NumeroPedido"))
        Assert.AreEqual(CInt(enumTipoObra.cMontaje), CInt(o("TipoMnto")))
        Assert.AreEqual(CInt(enumClaseObra.cFijo), CInt(o("IDClase")))

        Dim pr As DataRow = New ObraPresupCabecera().SelOnPrimaryKey(p.ID).Rows(0)
        Assert.AreEqual(CInt(EstadoPresup.cCerrado), CInt(pr("Estado")))
        Assert.AreEqual(r.IDObra, CInt(pr("IDObra")))
        Assert.AreEqual(Today, CDate(pr("FechaCierre")).Date)
    End Sub

    <Test()> Public Sub LosTrabajosDelPresupuestoPasanAlProyectoConSusNivelesYSusLineas()
        Dim p As Presupuesto = NuevoPresupuesto()
        Dim r As ObraCabecera.ResultObraCabecera = Generar(p, enumClaseObra.cFijo, NuevoCodigo("N"))

        Assert.AreEqual(3, New ObraTrabajo().Filter(New NumberFilterItem("IDObra", r.IDObra)).Rows.Count)
        Dim cap As DataRow = TrabajoDe(r.IDObra, p.Capitulo)
        Dim zap As DataRow = TrabajoDe(r.IDObra, p.Zapatas)
        Dim lim As DataRow = TrabajoDe(r.IDObra, p.Limpieza)
        Assert.IsTrue(IsDBNull(cap("IDTrabajoPadre")))
        Assert.AreEqual(CInt(cap("IDTrabajo")), CInt(zap("IDTrabajoPadre")), "under the job made from its budget parent")
        Assert.IsTrue(IsDBNull(lim("IDTrabajoPadre")))
        Assert.AreEqual(10, CInt(cap("Secuencia")), "in the budget's order")
        Assert.AreEqual(20, CInt(zap("Secuencia")))
        Assert.AreEqual(30, CInt(lim("Secuencia")))
        Assert.AreEqual("1.1", zap("CodTrabajo"))
        Assert.AreEqual(20, CDbl(zap("QPrev")), 0.000001, "the budgeted quantity")
        Assert.AreEqual(105, CDbl(zap("ImpPrevTrabajoA")), 0.000001)
        Assert.AreEqual(2600, CDbl(zap("ImpPrevQTrabajoVentaA")), 0.000001)
        Assert.IsTrue(CBool(zap("Facturable")))

        Dim mat As DataTable = New ObraMaterial().Filter(New NumberFilterItem("IDTrabajo", zap("IDTrabajo")))
        Assert.AreEqual(1, mat.Rows.Count)
        Assert.AreEqual(Material, mat.Rows(0)("IDMaterial"))
        Assert.AreEqual(r.IDObra, CInt(mat.Rows(0)("IDObra")))
        Assert.AreEqual(20, CDbl(mat.Rows(0)("QPrev")), 0.000001)
        Assert.AreEqual(80, CDbl(mat.Rows(0)("ImpPrevMatA")), 0.000001)
        Assert.AreEqual(100, CDbl(mat.Rows(0)("ImpPrevMatVentaA")), 0.000001)
        Dim mo As DataTable = New ObraMOD().Filter(New NumberFilterItem("IDTrabajo", zap("IDTrabajo")))
        Assert.AreEqual(1, mo.Rows.Count)
        Assert.AreEqual(25, CDbl(mo.Rows(0)("ImpPrevModA")), 0.000001)
        Assert.AreEqual("OBRA-FAC", mo.Rows(0)("IDArticulo"), "labour is billed with the projects' billing article")
        Dim va As DataTable = New ObraVarios().Filter(New NumberFilterItem("IDTrabajo", lim("IDTrabajo")))
        Assert.AreEqual(1, va.Rows.Count)
        Assert.AreEqual(150, CDbl(va.Rows(0)("ImpPrevVariosA")), 0.000001)
    End Sub

    <Test()> Public Sub ElProyectoDeLaConstructoraNoEsFacturable()
        Dim p As Presupuesto = NuevoPresupuesto()
        Dim num As String = NuevoCodigo("N")
        Dim r As ObraCabecera.ResultObraCabecera = Generar(p, enumClaseObra.cConstructora, num)
        Assert.AreEqual(num & "C", r.NObra)
        Assert.IsFalse(CBool(TrabajoDe(r.IDObra, p.Zapatas)("Facturable")))
        Dim mat As DataTable = New ObraMaterial().Filter(New NumberFilterItem("IDTrabajo", TrabajoDe(r.IDObra, p.Zapatas)("IDTrabajo")))
        Assert.IsFalse(CBool(mat.Rows(0)("Facturable")))
    End Sub

End Class
