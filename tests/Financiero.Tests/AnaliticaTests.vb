' Rules of the analytic split of the postings, with analytic accounting by account (parameter
' CANALTIPO): a line of an analytic account needs a split that adds up to its amount and has no
' negative percentage; the split the posting jobs make from the chart (direct assignment) gives
' each cost centre its share and the rounding gap to the last one.
<TestFixture()> Public Class AnaliticaTests

    Private y As Integer
    Private ej As String
    Private Const Gasto As String = "6290000001"
    Private Const Caja As String = "5700000001"

    <OneTimeSetUp()> Public Sub Abrir()
        TestSession.Open()
        MonedaInterna()
        Parametro("CANALTIPO", "1")
        Parametro("CANALGEST", "0")
        Parametro("CANALASIG", CStr(CInt(enumAsignacionAnalitica.Directa)))
        y = AñoLibre()
        ej = Ejercicio(New Date(y, 1, 1), New Date(y, 12, 31))
        Cuenta(ej, Gasto, analitica:=True)
        Cuenta(ej, Caja)
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        SinAnalitica()
        TestSession.Close()
    End Sub

    Private Function NumeroAsiento() As Integer
        Return Tarea(Of String, Integer)(AddressOf EjercicioContable.IncNAsiento, ej)
    End Function

    Private Function Centros(ByVal idApunte As Integer) As DataTable
        Return New DiarioContableCentro().Filter(New NumberFilterItem("IDApunte", idApunte), "IDCentroCoste")
    End Function

    <Test()> Public Sub UnApunteDeCuentaAnaliticaConSuRepartoSeGuardaConSusCentros()
        Dim n As Integer = NumeroAsiento()
        Dim a As DataTable = NuevoAsiento(), an As DataTable = NuevaAnalitica()
        Dim g As Integer = Linea(a, ej, n, New Date(y, 2, 1), Gasto, 100, 0)
        Linea(a, ej, n, New Date(y, 2, 1), Caja, 0, 100)
        LineaAnalitica(an, g, "CCA", 60, 60)
        LineaAnalitica(an, g, "CCB", 40, 40)
        Dim r As DataResultadoAddApuntes = Contabilizar(a, an)
        Assert.AreEqual(ResultadoADDApuntes.Ok, Estado(r, ej, n).Estado)
        Dim filaGasto As DataRow = Diario(ej, n).Select("IDCContable = '" & Gasto & "'")(0)
        Dim c As DataTable = Centros(CInt(filaGasto("IDApunte")))
        Assert.AreEqual(2, c.Rows.Count, "the split follows the line's new id")
        Assert.AreEqual("CCA", c.Rows(0)("IDCentroCoste"))
        Assert.AreEqual(60, c.Rows(0)("ImporteA"))
        Assert.AreEqual(40, c.Rows(1)("ImporteA"))
        Assert.AreEqual(0, Centros(CInt(Diario(ej, n).Select("IDCContable = '" & Caja & "'")(0)("IDApunte"))).Rows.Count, _
                        "an account that is not analytic needs no split")
    End Sub

    <Test()> Public Sub UnApunteDeCuentaAnaliticaSinRepartoSeRechaza()
        Dim n As Integer = NumeroAsiento()
        Dim a As DataTable = NuevoAsiento()
        Linea(a, ej, n, New Date(y, 2, 1), Gasto, 100, 0)
        Linea(a, ej, n, New Date(y, 2, 1), Caja, 0, 100)
        Dim e As DataAsientoEstado = Estado(Contabilizar(a), ej, n)
        Assert.AreEqual(ResultadoADDApuntes.FaltaAnalitica, e.Estado)
        Assert.AreEqual(Gasto, e.IDCContable)
        Assert.AreEqual(0, Diario(ej, n).Rows.Count)
    End Sub

    <Test()> Public Sub UnRepartoQueNoSumaElImporteDelApunteSeRechaza()
        Dim n As Integer = NumeroAsiento()
        Dim a As DataTable = NuevoAsiento(), an As DataTable = NuevaAnalitica()
        Dim g As Integer = Linea(a, ej, n, New Date(y, 2, 1), Gasto, 100, 0)
        Linea(a, ej, n, New Date(y, 2, 1), Caja, 0, 100)
        LineaAnalitica(an, g, "CCA", 33.33, 33.33)
        LineaAnalitica(an, g, "CCB", 66.66, 66.66)
        Dim e As DataAsientoEstado = Estado(Contabilizar(a, an), ej, n)
        Assert.AreEqual(ResultadoADDApuntes.DescuadradoAnalitica, e.Estado)
        StringAssert.Contains("no coincide con el Importe del Apunte", Tarea(Of DataAsientoEstado, String)(AddressOf DataAsientoEstado.GetMensajeError, e))
        Assert.AreEqual(0, Diario(ej, n).Rows.Count)
    End Sub

    <Test()> Public Sub UnRepartoConUnPorcentajeNegativoSeRechaza()
        Dim n As Integer = NumeroAsiento()
        Dim a As DataTable = NuevoAsiento(), an As DataTable = NuevaAnalitica()
        Dim g As Integer = Linea(a, ej, n, New Date(y, 2, 1), Gasto, 100, 0)
        Linea(a, ej, n, New Date(y, 2, 1), Caja, 0, 100)
        LineaAnalitica(an, g, "CCA", 120, 120)
        LineaAnalitica(an, g, "CCB", -20, -20)
        Assert.AreEqual(ResultadoADDApuntes.DescuadradoAnalitica, Estado(Contabilizar(a, an), ej, n).Estado)
        Assert.AreEqual(0, Diario(ej, n).Rows.Count)
    End Sub

    <Test()> Public Sub ElRepartoDelPlanDaACadaCentroSuParteYElRedondeoAlUltimo()
        Insertar(New PlanContableAnalitico(), "IDEjercicio", ej, "IDCContable", Gasto, "IDCentroCoste", "CC1", "Porcentaje", 33.33)
        Insertar(New PlanContableAnalitico(), "IDEjercicio", ej, "IDCContable", Gasto, "IDCentroCoste", "CC2", "Porcentaje", 33.33)
        Insertar(New PlanContableAnalitico(), "IDEjercicio", ej, "IDCContable", Gasto, "IDCentroCoste", "CC3", "Porcentaje", 33.33)
        Dim s As New ServiceProvider()
        Dim doc As New DocumentoAsientoContable(New AsientoCab(ej, New Date(y, 2, 1), enumDiarioTipoApunte.Manual), s)
        doc.NAsiento = 1
        Dim apunte = Function(cuenta As String, dh As String, importe As Double) As Integer
                         Dim apte As New Apunte()
                         apte.IDEjercicio = ej : apte.IDCContable = cuenta : apte.DH = dh : apte.ImporteApunteA = importe : apte.DescApunte = "Gasto"
                         Dim d As New ProcesoContabilizacion.DataCrearApunteEnDocumento(doc, apte)
                         Tarea(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, d)
                         Tarea(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearAnalitica, d)
                         Return d.IDApunte
                     End Function
        Dim id As Integer = apunte(Gasto, "D", 100)
        Dim filas = doc.dtAnalitica.Select("IDApunte = " & id, "IDCentroCoste")
        Assert.AreEqual(3, filas.Length)
        Assert.AreEqual(33.33, filas(0)("ImporteA"))
        Assert.AreEqual(33.33, filas(1)("ImporteA"))
        Assert.AreEqual(33.34, CDbl(filas(2)("ImporteA")), 0.0000001, "the percentages add up to 99.99: the last centre takes the gap")

        Dim haber As Integer = apunte(Gasto, "H", 10)
        Dim filasHaber = doc.dtAnalitica.Select("IDApunte = " & haber, "IDCentroCoste")
        Assert.AreEqual(-3.33, filasHaber(0)("ImporteA"), "a credit is split as negative amounts")
        Assert.AreEqual(-3.34, CDbl(filasHaber(2)("ImporteA")), 0.0000001)
        Dim sinAnalitica As Integer = apunte(Caja, "D", 10)
        Assert.AreEqual(0, doc.dtAnalitica.Select("IDApunte = " & sinAnalitica).Length, "an account that is not analytic gets no split")
    End Sub

    <Test()> Public Sub UnApunteNegativoQuePasaAlHaberSeReparteConElSignoDeSuImporte()
        Const Abono As String = "6290000002"
        Cuenta(ej, Abono, analitica:=True)
        Insertar(New PlanContableAnalitico(), "IDEjercicio", ej, "IDCContable", Abono, "IDCentroCoste", "CC1", "Porcentaje", 100)
        Dim doc As New DocumentoAsientoContable(New AsientoCab(ej, New Date(y, 2, 1), enumDiarioTipoApunte.Manual), New ServiceProvider())
        doc.NAsiento = 1
        Dim apte As New Apunte()
        apte.IDEjercicio = ej : apte.IDCContable = Abono : apte.DH = "D" : apte.ImporteApunteA = -50 : apte.DescApunte = "Abono"
        Dim d As New ProcesoContabilizacion.DataCrearApunteEnDocumento(doc, apte)
        Tarea(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, d)
        Tarea(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearAnalitica, d)
        Assert.AreEqual(-50, doc.dtApuntes.Rows(0)("ImpApunteA"))
        Assert.AreEqual(-50, doc.dtAnalitica.Select("IDApunte = " & d.IDApunte)(0)("ImporteA"), "the split keeps the sign of the line it moved to the credit")
    End Sub

End Class
