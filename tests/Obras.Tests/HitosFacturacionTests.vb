' The invoicing milestones of a job (ObraTrabajoFacturacion.GenerarHitosFacturacion): a billing schedule
' gives its number of entries of its amount, the first on its start date and the next ones every so many
' months (from the start date, so a month end stays a month end), with the project's VAT and the
' projects' billing article; generating a schedule again replaces its entries not billed yet.
<TestFixture()> Public Class HitosFacturacionTests

    <OneTimeSetUp()> Public Sub Abrir()
        TestSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        TestSession.Close()
    End Sub

    Private Function Calendario(ByVal obra As Integer, ByVal trabajo As Integer, ByVal idTipo As Integer) As DataTable
        Dim dt As DataTable = New ObraTrabajoTipoFacturacion().AddNew()
        Dim r As DataRow = dt.NewRow()
        r("IDTipoVencimiento") = idTipo
        r("IDObra") = obra
        r("IDTrabajo") = trabajo
        r("DescVencimiento") = "Certificación mensual"
        r("FechaInicio") = #1/31/2024#
        r("TipoCadencia") = enumoptvCadencia.cad_Meses
        r("Cadencia") = 1
        r("NumEfectos") = 3
        r("ImporteA") = 400
        dt.Rows.Add(r)
        Return dt
    End Function

    ''' <summary>Generates the milestones of the schedule: a new one, or the one saved when there is.</summary>
    Private Function Generar(ByVal obra As Integer, ByVal trabajo As Integer, ByVal idTipo As Integer) As DataTable
        Dim cadencia As DataTable = New ObraTrabajoTipoFacturacion().SelOnPrimaryKey(idTipo)
        If cadencia.Rows.Count = 0 Then cadencia = Calendario(obra, trabajo, idTipo)
        Dim datos As New ObraTrabajoFacturacion.DatosGenerarHitos(cadencia, obra, trabajo, Nothing, 0, "Hito", _
                                                                   enumottfClaseVencimiento.ObraTrabajo)
        Return Tarea(Of ObraTrabajoFacturacion.DatosGenerarHitos, DataTable)(AddressOf ObraTrabajoFacturacion.GenerarHitosFacturacion, datos)
    End Function

    Private Function Hitos(ByVal obra As Integer) As DataTable
        Return New ObraTrabajoFacturacion().Filter(New NumberFilterItem("IDObra", obra), "FechaVencimiento")
    End Function

    <Test()> Public Sub UnCalendarioMensualDaSusEfectosCadaMesDesdeSuInicio()
        Dim obra As Integer = Datos.Obra()
        Dim trabajo As Integer = Datos.Trabajo(obra, 1)
        Dim idTipo As Integer = NuevoID()

        Generar(obra, trabajo, idTipo)

        Assert.AreEqual(1, New ObraTrabajoTipoFacturacion().SelOnPrimaryKey(idTipo).Rows.Count, "the new schedule is saved")
        Dim dt As DataTable = Hitos(obra)
        Assert.AreEqual(3, dt.Rows.Count)
        Assert.AreEqual(#1/31/2024#, CDate(dt.Rows(0)("FechaVencimiento")))
        Assert.AreEqual(#2/29/2024#, CDate(dt.Rows(1)("FechaVencimiento")))
        Assert.AreEqual(#3/31/2024#, CDate(dt.Rows(2)("FechaVencimiento")), "counted from the start, not from February")
        For Each r As DataRow In dt.Rows
            Assert.AreEqual(idTipo, CInt(r("IDTipoVencimiento")))
            Assert.AreEqual(trabajo, CInt(r("IDTrabajo")))
            Assert.AreEqual(400, CDbl(r("ImpVencimientoA")), 0.000001)
            Assert.AreEqual(84, CDbl(r("ImpIvaA")), 0.000001, "the project's VAT, 21%")
            Assert.AreEqual(484, CDbl(r("ImpTotalA")), 0.000001)
            Assert.AreEqual(Iva, r("IDTipoIva"))
            Assert.AreEqual("OBRA-FAC", r("IDArticulo"), "the projects' billing article (ARTFACPROY)")
            Assert.IsFalse(CBool(r("Facturado")))
        Next
        Assert.AreEqual("Certificación mensual (2/3)", dt.Rows(1)("DescVencimiento"))
    End Sub

    <Test()> Public Sub GenerarOtraVezReemplazaLosEfectosNoFacturados()
        Dim obra As Integer = Datos.Obra()
        Dim trabajo As Integer = Datos.Trabajo(obra, 1)
        Dim idTipo As Integer = NuevoID()
        Generar(obra, trabajo, idTipo)
        Generar(obra, trabajo, idTipo)
        Assert.AreEqual(3, Hitos(obra).Rows.Count)

        ' One billed: it stays, beside the three generated again.
        Dim dt As DataTable = Hitos(obra)
        dt.Rows(0)("Facturado") = True
        Using TestSession.EnterCall()
            BusinessHelper.UpdateTable(dt)
        End Using
        Generar(obra, trabajo, idTipo)
        dt = Hitos(obra)
        Assert.AreEqual(4, dt.Rows.Count)
        Assert.AreEqual(1, dt.Select("Facturado = True").Length)
    End Sub

    ''' <summary>An amount typed on an entry of 3 units is the entry's amount: its price is a third of it.</summary>
    <Test()> Public Sub UnImporteTecleadoEnUnEfectoDeVariasUnidadesEsSuImporte()
        Dim bo As New ObraTrabajoFacturacion
        Dim dt As DataTable = bo.AddNew()
        Dim r As DataRow = dt.NewRow()
        r("IDTipoIva") = Iva
        r("QInterna") = 3
        r("IDMoneda") = "EUR" : r("CambioA") = 1 : r("CambioB") = 1
        dt.Rows.Add(r)
        r = bo.ApplyBusinessRule("ImpVencimientoA", 600, r, New BusinessData)
        Assert.AreEqual(200, CDbl(r("PrecioVtoA")), 0.000001)
        Assert.AreEqual(600, CDbl(r("ImpVencimientoA")), 0.000001)
        Assert.AreEqual(726, CDbl(r("ImpTotalA")), 0.000001)
    End Sub

    ''' <summary>A schedule of 4 entries, not periodified, spreads the job's 1000 over its 4 entries when its criterion is chosen.</summary>
    <Test()> Public Sub ElCriterioDeGeneracionRepartePorElNumeroDeEfectos()
        Dim bo As New ObraTrabajoTipoFacturacion
        Dim r As DataRow = Calendario(Datos.Obra(), NuevoID(), NuevoID()).Rows(0)
        r("Periodificable") = False
        r("NumEfectos") = 4
        r("ImpPrevQTrabajoVentaA") = 1000
        Dim contexto As New BusinessData
        contexto("ImpTrabajoA") = 1000
        r = bo.ApplyBusinessRule("CriterioGeneracion", enumottfCriterioGeneracion.NoGenerarVtoFue, r, contexto)
        Assert.AreEqual(1000, CDbl(r("ImporteTrabajoA")), 0.000001)
        Assert.AreEqual(250, CDbl(r("ImporteA")), 0.000001)
    End Sub

End Class
